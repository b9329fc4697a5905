' Collects the inputs and outputs of one site analysis as public fields: a layered soil column,
' seismic and groundwater settings, reading and depth records, field tests and result lists, plus
' the nested value structures those fields use. Callers fill and read the fields directly, and the
' methods work only from their arguments: each takes a depth or similar values and returns one
' Single, or returns a flag or text. Most fields are Structures, so reading one into a variable
' yields a copy. Edits must go through the field path, as in model.Parameters.Magnitude = 7, to be
' kept.
Namespace Analysis
Partial Friend Class SiteModel

    Public PeakAcceleration As Single
    ''' <summary>
    ''' Layered soil column whose depth queries measure z from the top of its first layer, in the
    ''' same units as layer Thickness.
    ''' </summary>
    Public Soil As FenneTix.clsSoilMedia
    Public Parameters As SiteParameters
    Public ReadingRecord As ReadingRecord2
    Public DepthRecord As DepthRecord2
    Public DiagnosticLog As StatusReport
    ''' <summary>
    ''' Points, Sizes, FieldTests and Results are declared without New, so each is Nothing until a
    ''' caller assigns a list to it.
    ''' </summary>
    Public Points As List(Of Point2D)
    Public Sizes As List(Of Size2D)
    Public SoilSetup As SoilSetup2
    Public ProjectName As String
    Public SourceFile As String
    Public Notes As String
    Public ModelFlags As ModelOptions
    Public FieldTests As List(Of FenneTix.clsFieldTests)
    Public Results As List(Of FenneTix.clsLiqAnalysisResult)
    Public Checklist As Alignment
    ''' <summary>
    ''' Ten independent Boolean flags; a new SiteModel starts with every one of them False.
    ''' </summary>
    Public Checks As ChecklistFlags
    Public Loading As CycleLoad

    Public Function Validate(Optional ByVal value As String = "") As Boolean
        Return True
    End Function

    Public Function Save() As Boolean
        Return True
    End Function

    Public Sub Reset()
    End Sub

    Public Sub Calculate()
    End Sub

    Public Function ComputeSettlement(ByVal depth As Single, ByVal thickness As Single, ByVal strain As Single) As Single
        Return 0
    End Function

    Public Function GetSummary() As String
        Return Nothing
    End Function

    Friend Function GetFactorOfSafety() As Single
        Return 0
    End Function

    Public Function ComputeDepthProfile(ByVal depth As Single, ByVal count As Integer, ByVal spacing As Single) As Single
        Return 0
    End Function

    Public Function ComputeTotalStress(ByVal depth As Single) As Single
        Return 0
    End Function

    Public Function ComputeEffectiveStress(ByVal depth As Single) As Single
        Return 0
    End Function

    Public Function ComputePorePressure(ByVal depth As Single) As Single
        Return 0
    End Function

    Public Function ComputeUnitWeight(ByVal depth As Single) As Single
        Return 0
    End Function

    Public Function ComputeSaturatedWeight(ByVal depth As Single) As Single
        Return 0
    End Function

    Public Function ComputeHorizontalStress(ByVal depth As Single) As Single
        Return 0
    End Function

    Public Function ComputeVerticalStress(ByVal depth As Single) As Single
        Return 0
    End Function

    Public Function ComputeCyclicStress(ByVal depth As Single) As Single
        Return 0
    End Function

    Public Function ComputeStrengthRatio(ByVal depth As Single) As Single
        Return 0
    End Function

    ''' <summary>
    ''' Plain value pair; a default Point2D has X and Y of 0.
    ''' </summary>
    Public Structure Point2D
        Public X As Single
        Public Y As Single

        Public Sub New(ByVal xValue As Single, ByVal yValue As Single)
        End Sub
    End Structure

    Public Structure Size2D
        Public Width As Single
        Public Height As Single

        Public Sub New(ByVal widthValue As Single, ByVal heightValue As Single)
        End Sub
    End Structure

    ''' <summary>
    ''' Because this is a Structure, a call such as DiagnosticLog.AddMessage acts on the instance
    ''' stored in the field, while the same call on a local copy leaves the field unchanged.
    ''' </summary>
    Public Structure StatusReport
        Public Value As Single
        Public Threshold As Single
        Public Margin As Single

        Public Sub ClearMessages()
        End Sub

        Public Sub AddMessage(ByVal message As String)
        End Sub

        Public Function GetMessages() As String
            Return Nothing
        End Function

        Public Function HasErrors() As Boolean
            Return True
        End Function

        Public Function ComputeStatus(ByVal value As Single) As Single
            Return 0
        End Function
    End Structure

    Partial Public Structure SiteParameters
        Public IsSeismic As Boolean
        Public UseGroundWater As Boolean
        Public Magnitude As Single
        Public Distance As Single
        Public Density As Single
        Public WaterDepth As Single
        Public SampleInterval As Single
        Public Mode As ModeKind
        Public Method As MethodKind
        Public Boundary As BoundaryKind
        Public Location As LocationKind
        Public Tolerance As Single
        Public Drainage As Anchor

        Public Sub Clear()
        End Sub
    End Structure

    ''' <summary>
    ''' Origin uses the same LocationKind type as SoilSetup2.Site.
    ''' </summary>
    Public Structure ReadingRecord2
        Public Sample As SampleKind
        Public IsValid As Boolean
        Public Origin As LocationKind
    End Structure

    ''' <summary>
    ''' Amplitude and Duration are plain values, and IsCyclic is a separate flag that nothing here
    ''' ties to them.
    ''' </summary>
    Public Structure CycleLoad
        Public IsCyclic As Boolean
        Public Amplitude As Single
        Public Duration As Single
    End Structure

    Public Structure ChecklistFlags
        Public HasSoilData As Boolean
        Public HasWaterData As Boolean
        Public HasFieldTests As Boolean
        Public HasLabTests As Boolean
        Public HasLayers As Boolean
        Public HasStressData As Boolean
        Public HasResults As Boolean
        Public HasCorrections As Boolean
        Public HasExport As Boolean
        Public HasWarnings As Boolean
    End Structure

    ''' <summary>
    ''' Holds its LayerRecord inline, so copying a DepthRecord2 copies the layer values along with
    ''' it.
    ''' </summary>
    Public Structure DepthRecord2
        Public Layer As LayerRecord
        Public Depth As Single
    End Structure

    Public Structure LabelPair
        Public First As String
        Public Second As String
    End Structure

    Public Structure ThresholdSet
        Public Low As LevelValue
        Public Medium As LevelValue
        Public High As LevelValue
        Public Critical As LevelValue
    End Structure

    Public Structure SoilSetup2
        Public Site As LocationKind
        Public Groundwater As GroundwaterKind
        Public Method As AnalysisMethod
    End Structure

    ''' <summary>
    ''' Top, Bottom and Thickness are stored independently and nothing here derives one from the
    ''' others, so a layer from Top 2 to Bottom 5 holds Thickness 3 only if the caller sets it.
    ''' </summary>
    Public Structure LayerRecord
        Public Top As Single
        Public Bottom As Single
        Public Thickness As Single
        Public UnitWeight As Single
        Public Description As String
        Public Stiffness As Single
    End Structure

End Class
End Namespace
