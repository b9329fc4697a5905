' Declares the fields of a Windows Forms form: three Win32 GDI entry points for taking a window's
' device context and copying pixels out of it, two fields of form state, a component container,
' and the controls the form shows. The controls are FlexGrid tables, C1Chart charts, nested tab
' controls, a menu strip, tool strips, a status strip and input boxes, each held in a Friend
' WithEvents field so handlers in other parts of the partial class can bind to them with Handles
' clauses. The native calls work as a sequence: GetWindowDC yields a context, BitBlt copies a
' rectangle from it into another context, and every context from GetWindowDC must be returned
' through ReleaseDC with the same window handle.
Imports System.Runtime.InteropServices
Imports C1.Win.C1Chart

Imports C1.Win.C1FlexGrid
Imports System.Data.OleDb
Imports System.Drawing.Printing
Imports Analysis
Imports System.Windows.Forms.TabControl

Namespace FenneTix
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmLiquefaction
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns a device context for the whole window, including title bar, menu and borders, not
    ''' only the client area, so coordinates passed on to BitBlt count from the window's outer
    ''' top-left corner. It returns IntPtr.Zero on failure. This is the only one of the three
    ''' declarations without Private, so it is reachable from outside the form. Each context it
    ''' returns is a shared system resource and has to be given back with ReleaseDC.
    ''' </summary>
    Declare Function GetWindowDC Lib "user32" (ByVal hwnd As IntPtr) As IntPtr
    ''' <summary>
    ''' Frees a context obtained from GetWindowDC. The hwnd must be the same handle that was passed
    ''' to GetWindowDC, and the call returns 1 when the context was released and 0 when it was not.
    ''' </summary>
    Private Declare Function ReleaseDC Lib "user32" (ByVal hwnd As IntPtr, ByVal hdc As IntPtr) As Integer
    ''' <summary>
    ''' Copies an nWidth by nHeight block of pixels from position (nXSrc, nYSrc) in hdcSrc to
    ''' (nXDest, nYDest) in hdcDest, with no stretching, so source and destination rectangles are
    ''' the same size; for example a 300 by 200 copy from (0, 0) fills exactly 300 by 200 pixels at
    ''' the destination. dwRop picks how source and destination pixels are combined, and the result
    ''' is True on success. Auto only affects string marshalling, and none of the parameters are
    ''' strings, so it has no effect here.
    ''' </summary>
    Private Declare Auto Function BitBlt Lib "gdi32.dll" (ByVal hdcDest As IntPtr, _
                                             ByVal nXDest As Int32, _
                                             ByVal nYDest As Int32, _
                                             ByVal nWidth As Int32, _
                                             ByVal nHeight As Int32, _
                                             ByVal hdcSrc As IntPtr, _
                                             ByVal nXSrc As Int32, _
                                             ByVal nYSrc As Int32, _
                                             ByVal dwRop As Int32) As Boolean

    ''' <summary>
    ''' Form-level reference to a single Control, shared by every member of the partial class; it is
    ''' Nothing until something assigns it.
    ''' </summary>
    Private currentControl As Control
    ''' <summary>
    ''' Starts as False, the Boolean default, and stays so until code in the class sets it, which
    ''' makes it usable as a flag for whether loading has finished.
    ''' </summary>
    Private isLoaded As Boolean
    ''' <summary>
    ''' Container that groups non-visual components such as the ToolTip and ImageList so they can be
    ''' disposed together with the form; it is Nothing until it is created.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' Being WithEvents, assigning a new ToolTip to this field detaches any Handles-bound handlers
    ''' from the old instance and attaches them to the new one; the same holds for every WithEvents
    ''' field below.
    ''' </summary>
    Friend WithEvents tltp As ToolTip

    ''' <summary>
    ''' C1FlexGrid table; like the other grids here it keeps its own row and column collections, so
    ''' data moves between the grids only through code in the class.
    ''' </summary>
    Friend WithEvents dgFieldTest As C1.Win.C1FlexGrid.C1FlexGrid
    ''' <summary>
    ''' Top-level TabControl; tabInput, tabSettings and the TabPage fields below are pages that can
    ''' sit inside it or inside the nested tab controls.
    ''' </summary>
    Friend WithEvents tabMain As System.Windows.Forms.TabControl
    Friend WithEvents tabInput As System.Windows.Forms.TabPage
    Friend WithEvents txtGWT As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Tool strip whose buttons raise Click through the WithEvents fields that follow.
    ''' </summary>
    Friend WithEvents tlbLIQ As System.Windows.Forms.ToolStrip
    Friend WithEvents btnCalculate As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnInput As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnPrint As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnExport As System.Windows.Forms.ToolStripButton
    Friend WithEvents grpSPT As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' C1Chart control; each chart field holds its own chart groups and data series, independent of
    ''' the others.
    ''' </summary>
    Friend WithEvents chSPT As C1.Win.C1Chart.C1Chart
    Friend WithEvents btnClear1 As System.Windows.Forms.Button
    Friend WithEvents btnClear2 As System.Windows.Forms.Button
    Friend WithEvents cmbCB As System.Windows.Forms.ComboBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents cmbCS As System.Windows.Forms.ComboBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtER As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    ''' <summary>
    ''' CheckBox whose Checked state can be read directly or tracked through its CheckedChanged
    ''' event.
    ''' </summary>
    Friend WithEvents chkCorrections As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' Main menu strip; its items below are ToolStripMenuItem fields and raise Click when chosen,
    ''' while ToolStripSeparator fields only draw dividers and carry no handlers.
    ''' </summary>
    Friend WithEvents mnuMain As System.Windows.Forms.MenuStrip
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuCalculate As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExportToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ReportToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ViewToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UserManualToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ReferencesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents AboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuInput1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuOutput1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuOutput2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LicenseAgreementToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tlbHelp As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnDelRowSoil As System.Windows.Forms.Button
    Friend WithEvents btnDelRowSPT As System.Windows.Forms.Button
    Friend WithEvents btnImportSPT As System.Windows.Forms.Button
    Friend WithEvents btnImportSoil As System.Windows.Forms.Button
    Friend WithEvents mnuTables As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuTimport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuAllGraphs As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuGraph_InputInsitu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuGraph_Test As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuTdelete As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuTclear As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SaveAsMSExcelToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintDataToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPreferences As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnOptions As System.Windows.Forms.ToolStripButton
    Friend WithEvents mnuGraph_Dr As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuOpen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSave As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuProjectInfo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnOpen As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnNew As System.Windows.Forms.ToolStripButton
    Friend WithEvents mnuNew As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' RadioButtons that share a parent container uncheck each other automatically, so within one
    ''' group at most one of them is checked at a time.
    ''' </summary>
    Friend WithEvents rbBPT As System.Windows.Forms.RadioButton
    Friend WithEvents rbSPT As System.Windows.Forms.RadioButton
    Friend WithEvents rbVs As System.Windows.Forms.RadioButton
    Friend WithEvents cmbCn As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents txtGIfrom As System.Windows.Forms.TextBox
    Friend WithEvents lblGIfrom As System.Windows.Forms.Label
    Friend WithEvents txtGIto As System.Windows.Forms.TextBox
    Friend WithEvents lblGIto As System.Windows.Forms.Label
    ''' <summary>
    ''' PictureBox that shows whatever Image is assigned to it; it is empty while Image is Nothing.
    ''' </summary>
    Friend WithEvents picSoil As System.Windows.Forms.PictureBox
    Friend WithEvents chSigmaV As C1.Win.C1Chart.C1Chart
    Friend WithEvents chSafetyFactor As C1.Win.C1Chart.C1Chart
    Friend WithEvents chCRR As C1.Win.C1Chart.C1Chart
    Friend WithEvents chkGI As System.Windows.Forms.CheckBox
    Friend WithEvents chFieldTests As C1.Win.C1Chart.C1Chart
    Friend WithEvents chGammaMax As C1.Win.C1Chart.C1Chart
    Friend WithEvents chVD As C1.Win.C1Chart.C1Chart
    Friend WithEvents chSr As C1.Win.C1Chart.C1Chart
    Friend WithEvents chLDI As C1.Win.C1Chart.C1Chart
    ''' <summary>
    ''' GroupBox; controls placed inside it move, hide and disable together with it.
    ''' </summary>
    Friend WithEvents grpBDT As System.Windows.Forms.GroupBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents cmbBDT_Method As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    ''' <summary>
    ''' These two radio buttons sit together and, when they share a parent container, are mutually
    ''' exclusive.
    ''' </summary>
    Friend WithEvents rbBDT_Sy As System.Windows.Forms.RadioButton
    Friend WithEvents rbBDT_HarderSeed As System.Windows.Forms.RadioButton
    Friend WithEvents chkBDT_ApplyDepthCorrection As System.Windows.Forms.CheckBox
    Friend WithEvents cmbBDT_DepthCorrectionMethod As System.Windows.Forms.ComboBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents grpVs As System.Windows.Forms.GroupBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MaximumCyclicShearStrainToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OverburdenPressureToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CyclicResistanceRatioallSelectedToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SafetyFactorToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents VerticalSettlementToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LateralDisplacementToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ResidualShearStrengthToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents chPL As C1.Win.C1Chart.C1Chart
    Friend WithEvents ProbabilityOfLiquefactionToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Second TabControl, nested inside a page of the main tab control, holding the two tabular
    ''' output pages declared next.
    ''' </summary>
    Friend WithEvents tabTabular As System.Windows.Forms.TabControl
    Friend WithEvents tabOutputTabular1 As System.Windows.Forms.TabPage
    Friend WithEvents tabOutputTabular2 As System.Windows.Forms.TabPage
    Friend WithEvents dgPost As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents lnkHelp5 As System.Windows.Forms.Label
    Friend WithEvents mnuLicenseManager As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents dgMovements As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    ''' <summary>
    ''' Another nested TabControl holding TabPage1 to TabPage3; pages are switched through
    ''' SelectedIndex or SelectedTab.
    ''' </summary>
    Friend WithEvents tabOutputs As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents Label36 As System.Windows.Forms.Label
    ''' <summary>
    ''' ToolStripSplitButton raises ButtonClick when its main face is clicked, separately from the
    ''' Click events of the menu items in its drop-down, such as the three import items that follow.
    ''' </summary>
    Friend WithEvents btnSmartSync As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents btnImport_gINT As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnImportExcel As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnImportAccess As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSmartSync As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuImportgINT As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuImportExcel As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuImportAccess As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Separate tool strip carrying ten buttons; each has its own WithEvents field, so each can be
    ''' handled on its own or several can share one handler through a single Handles clause.
    ''' </summary>
    Friend WithEvents tlbCRR As System.Windows.Forms.ToolStrip
    Friend WithEvents btnCRR1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnCRR2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnCRR3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnCRR4 As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnCRR5 As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnCRR6 As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnCRR7 As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnCRR8 As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnCRR9 As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnCRR10 As System.Windows.Forms.ToolStripButton
    ''' <summary>
    ''' Status strip whose ToolStripStatusLabel fields show text set by code; a label stays blank
    ''' until its Text is assigned.
    ''' </summary>
    Friend WithEvents stLIQ As System.Windows.Forms.StatusStrip
    Friend WithEvents lblFilename As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents lblUnits As System.Windows.Forms.ToolStripStatusLabel
    ''' <summary>
    ''' Second split button; its drop-down items below open separately from its main face.
    ''' </summary>
    Friend WithEvents btnResults2 As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents TabularDataToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ChartsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents chVerticalStrain As C1.Win.C1Chart.C1Chart
    Friend WithEvents chRd As C1.Win.C1Chart.C1Chart
    Friend WithEvents dgKsigma As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents chKsigma As C1.Win.C1Chart.C1Chart
    Friend WithEvents mnuFileHistory As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSaveAs As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuResults As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem11 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuTools As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents chDr As C1.Win.C1Chart.C1Chart
    Friend WithEvents chCompare As C1.Win.C1Chart.C1Chart
    ''' <summary>
    ''' LinkLabel raises LinkClicked when its link text is clicked, which is the event used for link
    ''' actions rather than Click.
    ''' </summary>
    Friend WithEvents lnkFieldTest As System.Windows.Forms.LinkLabel
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents lblLoading As System.Windows.Forms.Label
    ''' <summary>
    ''' Plain Button; its Click event fires on mouse click and also on Enter or Space while it has
    ''' focus.
    ''' </summary>
    Friend WithEvents btnLoading As System.Windows.Forms.Button
    Friend WithEvents mnuLoadingData As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuJobInfo As System.Windows.Forms.ToolStripButton
    Friend WithEvents btn_Loading As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CheckForUpdatesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents lnkSaveLayering As System.Windows.Forms.LinkLabel
    Friend WithEvents lblCopyRight As System.Windows.Forms.Label
    Friend WithEvents SaveAsTextFileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    ''' <summary>
    ''' Declared as a Label, not a CheckBox, so it has no Checked state and only text and Click to
    ''' work with.
    ''' </summary>
    Friend WithEvents chkGWT As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnAddSettings As System.Windows.Forms.Button
    Friend WithEvents lnkCorrectionDetails As System.Windows.Forms.LinkLabel
    ''' <summary>
    ''' Grid that can be shown alongside the correction settings; it stays empty until rows are
    ''' added to it.
    ''' </summary>
    Friend WithEvents grCorrectionDetails As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents mnuSPTcorrections As ToolStripMenuItem
    Friend WithEvents Label8 As Label
    Friend WithEvents cmbCr As ComboBox
    Friend WithEvents Label5 As Label
    Friend WithEvents ToolStripSeparator11 As ToolStripSeparator
    ''' <summary>
    ''' C1FlexGrid for tabular values; its columns and rows are set up at run time or through its
    ''' designer properties.
    ''' </summary>
    Friend WithEvents dgCRR As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents lblRsNote As Label
    Friend WithEvents mnuGettingStarted As ToolStripMenuItem
    Friend WithEvents mnuSeismicInfo As ToolStripMenuItem
    Friend WithEvents btnSeismicInfo As ToolStripButton
    Friend WithEvents ToolStripMenuItem8 As ToolStripMenuItem
    Friend WithEvents SsToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ProgramHomePageToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents TutorialVideosToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SupportContactToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator13 As ToolStripSeparator
    ''' <summary>
    ''' CheckBox whose state can be read when charts are drawn to choose whether data points carry
    ''' labels.
    ''' </summary>
    Friend WithEvents chkShowPointLables As CheckBox
    Friend WithEvents lnk_dz As LinkLabel
    ''' <summary>
    ''' TextBox whose Text is plain string data; any number read from it has to be parsed and can
    ''' fail on empty or non-numeric input.
    ''' </summary>
    Friend WithEvents txtLSI As TextBox
    Friend WithEvents mnuExample As ToolStripMenuItem
    Friend WithEvents lblUserCSR As Label
    Friend WithEvents lblUserCSR2 As Label
    Friend WithEvents Label4 As Label
    ''' <summary>
    ''' ToolStripLabel rather than a button, so it shows text or an image and still raises Click,
    ''' but takes no keyboard focus.
    ''' </summary>
    Friend WithEvents btnStatus As ToolStripLabel
    Friend WithEvents mnuViewLicenseInfo As ToolStripMenuItem
    Friend WithEvents TabPage8 As TabPage
    ''' <summary>
    ''' Grid and chart pair that sit on TabPage8.
    ''' </summary>
    Friend WithEvents dgDrySand As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents chDrySand As C1.Win.C1Chart.C1Chart
    ''' <summary>
    ''' ImageList shared by controls that pick images by index or key; an index outside the list
    ''' shows no image.
    ''' </summary>
    Friend WithEvents ImageList1 As ImageList
    Friend WithEvents MetricExampleToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents USCustomaryExampleToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Label9 As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents Label15 As Label
    ''' <summary>
    ''' Settings page of the main tab control.
    ''' </summary>
    Friend WithEvents tabSettings As TabPage
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents btnSiteSpecificData As Button
    Friend WithEvents Label19 As Label
    Friend WithEvents GroupBox5 As GroupBox
    Friend WithEvents Label20 As Label
    ''' <summary>
    ''' Buttons in this area raise Click like any other Button; their order on screen comes from
    ''' layout, not from the order of these fields.
    ''' </summary>
    Friend WithEvents btnStart As Button
    Friend WithEvents lnkResults1 As LinkLabel
    Friend WithEvents lnkTabular As LinkLabel
    Friend WithEvents lblResultsReady As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents Label21 As Label
    Friend WithEvents Label23 As Label
    Friend WithEvents btnStep2 As Button
    Friend WithEvents btnStep1 As Button
    Friend WithEvents GroupBox6 As GroupBox
    Friend WithEvents Label2 As Label
    Friend WithEvents btnProjectInfo As Button
    ''' <summary>
    ''' C1FlexGrid for soil layer rows; edits made in the grid stay in its cells until code reads
    ''' them back.
    ''' </summary>
    Friend WithEvents dgSoil As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents TabPage4 As TabPage
    ''' <summary>
    ''' Status label whose Text and Visible can be switched to show progress text during long work.
    ''' </summary>
    Friend WithEvents lblPleaseWait As ToolStripStatusLabel
    Friend WithEvents GroupBox7 As GroupBox
    Friend WithEvents GroundImprovementToolStripMenuItem As ToolStripMenuItem
    ''' <summary>
    ''' LinkLabel that raises LinkClicked; the links from here to the end of the class follow the
    ''' same pattern.
    ''' </summary>
    Friend WithEvents lnkGroundImprovement As LinkLabel
    Friend WithEvents Label18 As Label
    Friend WithEvents lnkCPTuData As LinkLabel
    Friend WithEvents lnkJaldetiaSPT As LinkLabel
    Friend WithEvents lnkLSI As LinkLabel
    ''' <summary>
    ''' Last declared control; adding a control means adding a Friend WithEvents field like this one
    ''' so that handlers can bind to it.
    ''' </summary>
    Friend WithEvents lnk_dz2 As LinkLabel
End Class
End Namespace
