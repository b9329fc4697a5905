Imports System.IO
Imports System.Xml.Serialization

Namespace FenneTix
Public Enum LiquefactionDataType
    SPT
    CPT
    VS
End Enum

''' <summary>
''' The project document of the main window: project information, the input tables as text, the
''' correction and method settings. It is written to and read from an XML project file.
''' </summary>
Public Class Liquefaction
    Public Enum enuBDTMethod
        NCEER = 1
    End Enum

    Public Enum enuThinLayerMethod
        Boulanger2014 = 1
    End Enum

    Public Class stCorrections
        Public ApplyCorrections As Boolean = True
        Public ER As Single = 60
        Public Cn As Integer = 2, CB As Integer = 1, CS As Integer = 1
    End Class

    Public Class stSoilProfile
        Public GWT As WaterLevelReading
    End Class

    Public Class stBDT
        Public BDTMethod As Integer = enuBDTMethod.NCEER
        Public ApplyDepthCorrection As Boolean = True
        Public DepthCorrectionMethod As Integer = 3
    End Class

    Public Class stCPTParameters
        Public ThinLayerMethod As Integer = enuThinLayerMethod.Boulanger2014
    End Class

    Public Class stCRRcurves
        Public deterministicCurve_NCEER1997, deterministicCurve_Youd2001, deterministicCurve_Idriss2003, deterministicCurve_Moss2006, deterministicCurve_Kayen2010 As Boolean
        Public deterministicCurve_Cetin2004, empiricalCurve_Seed1983, empiricalCurve_Vs_1996, probabilisticCurve_Moss2006, probabilisticCurve_Boulanger2012 As Boolean
    End Class

    Public Class stUnitWeight
        Public DoInterpolation As Boolean
        Public GradeBgFrom, GradeBgTo As Single
    End Class

    Public Class stProgressLoadData
        Public IsProgressValid As Boolean
        Public currentValue, maxValue As Integer
        Public lastProgressMsg As String = ""
    End Class

    Public UserProjectInfo As New JaldetiaTools.Project(False)
    Public Boreholes As String = ""
    Public FieldTests As String = ""
    Public ProjectFilename As String = ""
    Public Corrections As New stCorrections
    Public SoilProfile As New stSoilProfile
    Public DataType As LiquefactionDataType = LiquefactionDataType.SPT
    Public BDT As New stBDT
    Public ThinLayerMethod As Integer = enuThinLayerMethod.Boulanger2014
    Public CPTParameters As New stCPTParameters
    Public CRRcurves As New stCRRcurves With {.deterministicCurve_NCEER1997 = True, .deterministicCurve_Youd2001 = True, .deterministicCurve_Idriss2003 = True,
        .deterministicCurve_Moss2006 = True, .deterministicCurve_Kayen2010 = True, .deterministicCurve_Cetin2004 = True, .empiricalCurve_Seed1983 = True,
        .empiricalCurve_Vs_1996 = True, .probabilisticCurve_Moss2006 = True, .probabilisticCurve_Boulanger2012 = True}
    Public UnitWeight As New stUnitWeight
    Public ProgressLoadData As New stProgressLoadData
    Public Loading As New Cls_Loading

    ''' <summary>
    ''' Writes the project file, asking for its name when it has none; False when nothing was written.
    ''' </summary>
    Public Function Save() As Boolean
        If ProjectFilename = "" Then
            Using d As New SaveFileDialog With {.Filter = "Project (*" & EXT_LIQ & ")|*" & EXT_LIQ, .DefaultExt = EXT_LIQ}
                If d.ShowDialog() <> DialogResult.OK Then Return False
                ProjectFilename = d.FileName
            End Using
        End If
        Using w As New StreamWriter(ProjectFilename)
            Call New XmlSerializer(GetType(Liquefaction)).Serialize(w, Me)
        End Using
        Return True
    End Function

    ''' <summary>
    ''' Reads a project file into this document, asking for it when no name is given.
    ''' </summary>
    Public Function LoadFromFile(ByVal fileName As String) As Boolean
        If fileName = "" Then
            Using d As New OpenFileDialog With {.Filter = "Project (*" & EXT_LIQ & ")|*" & EXT_LIQ}
                If d.ShowDialog() <> DialogResult.OK Then Return False
                fileName = d.FileName
            End Using
        End If
        If Not File.Exists(fileName) Then Return False
        Dim loaded As Liquefaction
        Try
            Using r As New StreamReader(fileName)
                loaded = New XmlSerializer(GetType(Liquefaction)).Deserialize(r)
            End Using
        Catch ex As InvalidOperationException
            MsgBox(ERRMSG_CANT_OPEN_FILE & fileName, MsgBoxStyle.Critical)
            Return False
        End Try
        For Each f As Reflection.FieldInfo In GetType(Liquefaction).GetFields()
            f.SetValue(Me, f.GetValue(loaded))
        Next
        ProjectFilename = fileName
        Return True
    End Function
End Class

''' <summary>
''' The input of the accelerated-loading dialog: shielding thickness (in), irradiation time and the
''' half-life of the activity (hr). The main window shows the three values, in this order, as the
''' project, location and area of its loading label.
''' </summary>
Public Class Cls_Loading
    Public sngShield, sngAcTime, sngDisAhr As Single

    ''' <summary>
    ''' Data were entered: the condition under which the dialog opens with them (shield and time).
    ''' </summary>
    Public ReadOnly Property IsReady As Boolean
        Get
            Return sngShield > 0 And sngAcTime > 0
        End Get
    End Property

    ''' <summary>
    ''' The load (lb) that gives this skin dose (rem). The dialog asks for no source strength, so a lb
    ''' at saturation gives 1 rem; irradiation for a time t builds the activity up to 1 - 2^(-t / half-life)
    ''' of saturation, and each inch of shielding halves the dose. 0 when nothing was activated.
    ''' </summary>
    Public Function Give_Load_by_Dose(ByVal dose As Single) As Single
        Dim buildUp As Double = 1 - 2 ^ (-sngAcTime / sngDisAhr)
        If Not buildUp > 0 Then Return 0
        Return dose * 2 ^ sngShield / buildUp
    End Function
End Class

Partial Public Class frmLoading
    ''' <summary>
    ''' The loading data the dialog edits (cls): a copy of the caller's, which the caller takes back
    ''' only when the user confirms.
    ''' </summary>
    Public Property Loading As Cls_Loading
        Get
            Return cls
        End Get
        Set(ByVal value As Cls_Loading)
            cls = New Cls_Loading With {.sngShield = value.sngShield, .sngAcTime = value.sngAcTime, .sngDisAhr = value.sngDisAhr}
        End Set
    End Property
End Class
End Namespace
