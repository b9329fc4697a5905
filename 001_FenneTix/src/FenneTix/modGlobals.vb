Imports JaldetiaTools

Namespace FenneTix
''' <summary>
''' The program-wide values of the main window and its dialogs.
''' </summary>
Public Module modGlobals

    ''' <summary>
    ''' The unit system of the program; 1 is metric, as stored under "Default.Units".
    ''' </summary>
    Public Enum UnitSystem
        Metric = 1
        English = 2
    End Enum

    Public Units As UnitSystem = UnitSystem.Metric

    ''' <summary>
    ''' The current project (project information, boreholes, seismic input, recent files).
    ''' </summary>
    Public CurrentProject As New Project(False)

    ''' <summary>
    ''' Product name, also the registry section of the settings; the licence start-up may append
    ''' the number of users to it.
    ''' </summary>
    Public strProductName As String = "FenneTix"

    Public Const VERSION_VIEWER As String = "Viewer"
    Public Const PRODUCT_ID As String = "8"

    Public ReadOnly Property IsViewerVersion As Boolean
        Get
            Return strProductName.Contains(VERSION_VIEWER)
        End Get
    End Property

    Public Const cvbEnglish As String = "English"
    Public CurrentProgramLanguage As String = cvbEnglish

    ' Project files
    Public Const EXT_LIQ As String = ".sle"
    Public Const DEFAULTS_FILE_LIQ As String = "\Default" & EXT_LIQ
    Public Const DEFAULT_BH_NAME As String = "BH-1"
    Public Const ERRMSG_CANT_OPEN_FILE As String = "The file cannot be opened: "
    Public gbLoadDefaults As Boolean

    ' Grid text of a project file: cells of a row, rows of a table
    Public Const ASCII_FIELD_SEPARATOR As String = vbTab
    Public Const ASCII_ROW_SEPARATOR As String = "|"

    ' Columns of dgSoil and dgFieldTest
    Public Const CSL_SOIL_Description As Integer = 1
    Public Const CSL_SOIL_FC As Integer = 3
    Public Const CSL_SOIL_P200 As Integer = 3
    Public Const CSL_SOIL_ConsiderBearing As Integer = 5
    Public Const vsCOL_GRIDTEST_SPT As Integer = 1
    Public Const vsCOL_GRIDTEST_VS As Integer = 1
    ' Captions of the dgFieldTest columns: depth, value and spare for SPT (0-2), BPT (3-5) and Vs (6-8)
    Public ReadOnly vsFIELDS_COL_HEADERS() As String = {"Depth", "SPT N", "", "Depth", "BPT N", "", "Depth", "Vs", ""}

    ' Demo field data that the test-type buttons load when DownloadDemoFile is set
    Public DownloadDemoFile As Boolean
    Public Const DEFAULT_SPT_DEMOFILE As String = "DemoSPT.txt"
    Public Const DEFAULT_VS_DEMOFILE As String = "DemoVs.txt"

    Public Const INCH_SING_UNIT As String = "inch"
    Public Const INCH_PLUR_UNIT As String = "inches"
    Public Const METER_UNIT As String = "meter"
    Public Const CENTIMETER_UNIT As String = "centimeter"

    ' Program-wide defaults of the options dialog (1-based choices, as stored)
    Public DR_STATIC As Integer = 1
    Public MSF_STATIC As Integer = 1
    Public LATERAL_SPREADING_STATIC As Integer = 1

    ' Licence state: set by the licence start-up, nothing unlocks it here
    Public Const APPLICATION_SECTION As String = "Application"
    Public Const UNITS_SECTION As String = "Units"
    Public Const DONGLE_KEY As String = "DongleKey"
    Public Const LICENSE_TYPE_KEY As String = "LicenseType"
    Public Const LICENSE_STANDARD As String = "Standard"
    Public Const DLLNAME As String = "SmartSync.lic"
    Public GDI_EVALUATION, LOCKED As Boolean
    Public RESOURCE_MANAGER_LICENSENUMBER As String = ""
    Public License_UnlockCode_NFR, License_UnlockCode_Commercial, License_UnlockCode_General As Boolean
    Public License_NumberOfLicenses_NFR, License_NumberOfLicenses_Commercial, License_NumberOfLicenses_General As Integer
    Public License_UnlockCode_NFR_Description, License_UnlockCode_General_Description, License_MessageText, License_HardwareID As String
    Public LicenseStatus As String = ""
    Public LaserForceEnabled As Boolean

    ''' <summary>
    ''' Date of the report, printed in its footer.
    ''' </summary>
    Public ReadOnly Property CreatedToD As String
        Get
            Return Now.ToString("d")
        End Get
    End Property

End Module

''' <summary>
''' The texts of the messages and captions, read from the program's string table (cCommon.RM) by
''' LoadIniStrings, each under its own name.
''' </summary>
Public Module IniStrings
    Public LIQ_IMPORT_TABLE, MSG_SOIL_GRID_NAME, MSG_SPT_GRID_NAME, FILE_CSV, MSG_COULD_NOT_IDENTIFY_DELIMETER As String
    Public MSG_SAVE_MODIFIED_PROJECT, _EMPTY_LIST, NEW_VERSION_IS_AVAILABLE, MSG_AT_FENNETIX_WEB_SITE, _PROGRAM_TITLE As String
    Public TEXT_LIQ_VIEWER, TOOLTIP_LIQ_VIEWER, MSG_ATTEMPTED_TO_CONFIGURE_GRAPHIC, TEXT_DEPTH_IN_FT, TEXT_DEPTH_IN_M As String
    Public MSG_SURE_TO_DELETE_ALL_ROWS As String

    Public Sub LoadIniStrings()
        For Each f As Reflection.FieldInfo In GetType(IniStrings).GetFields()
            f.SetValue(Nothing, cCommon.RM.GetString(f.Name))
        Next
    End Sub
End Module

Friend NotInheritable Class CPILiquefaction
    Public Const DEFAULT_PROJECT_FILENAME As String = "Untitled" & EXT_LIQ
    Public Const SURE_CAPTION As String = "Clear all the data of the current project?"
    Public Const ERRMSG_NOBOREHOLES_ENTERED As String = "The input is not complete."
End Class
End Namespace

Namespace FenneTix
''' <summary>
''' Help: opens a document of the program folder, or else that page of the maker's web site.
''' </summary>
Public Module HelpFiles
    Public Sub OpenFile(ByVal owner As Form, ByVal topic As String)
        Dim path As String = IO.Path.Combine(Application.StartupPath, topic)
        If topic <> "" AndAlso IO.File.Exists(path) Then JaldetiaTools.Project.Opener(path) Else JaldetiaTools.Project.Navigate2(topic)
    End Sub
End Module

''' <summary>
''' The program-wide analysis defaults, as the options dialog stores them (1-based choices).
''' </summary>
Public NotInheritable Class AppAndProjectVARS
    Public Shared Sub LoadAppVARS()
        DR_STATIC = Val(GetSetting(strProductName, "Settings", "Default.Dr", DR_STATIC))
        MSF_STATIC = Val(GetSetting(strProductName, "Settings", "Default.MSF", MSF_STATIC))
        LATERAL_SPREADING_STATIC = Val(GetSetting(strProductName, "Settings", "Default.LateralSpreading", LATERAL_SPREADING_STATIC))
    End Sub
End Class

''' <summary>
''' The dialog that holds the correction settings of the chosen test type.
''' </summary>
Public Class frmCorrections
    Inherits Form

    Public Sub New()
        Text = "Corrections"
        FormBorderStyle = FormBorderStyle.FixedDialog
        StartPosition = FormStartPosition.CenterParent
        MaximizeBox = False : MinimizeBox = False
        AutoSize = True
    End Sub
End Class

''' <summary>
''' What each band of the liquefaction severity index means for the site.
''' </summary>
Public Module LsiTexts
    Public Function Level5() As String
        Return "LSI 5: very low severity; little or no ground deformation is expected."
    End Function

    Public Function Level10() As String
        Return "LSI 10: low severity; minor ground cracks and small settlements are possible."
    End Function

    Public Function Level30() As String
        Return "LSI 30: moderate severity; sand boils, settlement and some lateral spreading are likely."
    End Function

    Public Function Level50() As String
        Return "LSI 50: high severity; large settlements and lateral displacements are likely."
    End Function

    Public Function Level70() As String
        Return "LSI 70: very high severity; severe ground failure is expected."
    End Function
End Module
End Namespace
