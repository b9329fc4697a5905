Imports C1.Win.C1FlexGrid
Imports C1.Win.C1Chart
Imports JaldetiaTools

Namespace FenneTix
''' <summary>
''' Start-up, input, results and charts of the main window.
''' </summary>
Partial Public Class frmLiquefaction
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The calculation object: inputs, results, seismic input and user CSR list.
    ''' </summary>
    Private m_LiqParams As New clsLiqCalculationParameters
    Private m_blResultsSaved As Boolean
    Private EarthquakeMethod As Integer = 1
    Private AmaxFactor As Single = 1
    Private tlcMethod, thinLayerMethod As Integer
    Private ReadOnly IMGSoniclogo As Image = New Bitmap(43, 43)

#Region "Start-up"

    ''' <summary>
    ''' Form geometry: the window fits the working area of its screen and stands in its middle.
    ''' </summary>
    Private Sub InitializeFormHomeGeo()
        Dim area As Rectangle = Screen.FromControl(Me).WorkingArea
        Size = New Size(Math.Min(Width, area.Width), Math.Min(Height, area.Height))
        Location = New Point(area.Left + (area.Width - Width) \ 2, area.Top + (area.Height - Height) \ 2)
    End Sub

    ''' <summary>
    ''' The catalogue lists of the correction combos come with the window (InitializeComponent): nothing
    ''' is added here, so Load's two calls leave them as they are.
    ''' </summary>
    Private Sub FillCatalogoDropDowns()
    End Sub

    ''' <summary>
    ''' Takes the unit system stored by the options dialog and shows it in the captions and the
    ''' result grids' header rows.
    ''' </summary>
    Private Sub InitializeUnits(ByVal fromProject As Boolean)
        If Not fromProject Then Units = IIf(Val(GetSetting(strProductName, "Settings", "Default.Units", "1")) = 1, UnitSystem.Metric, UnitSystem.English)
        GridAdjustments()
    End Sub

    ''' <summary>
    ''' The comparison chart needs one bar per movement estimate, each with one point
    ''' (CalculateLiquefaction writes X(0) of series 0 to 4).
    ''' </summary>
    Private Sub InitializeChartVSeries()
        With chCompare.ChartGroups(0).ChartData
            .SeriesList.Clear()
            For i As Integer = 0 To 4
                .SeriesList.AddNewSeries()
                .Item(i).X.Add(0)
                .Item(i).Y.Add(i + 1)
                .Item(i).LineStyle.Color = GetSeriesColor(i)
                .Item(i).SymbolStyle.Size = 12
            Next
        End With
    End Sub

    ''' <summary>
    ''' The rest of the start-up set-up: the licence check, the skin engine, the analysis defaults, the
    ''' first input rows, the result charts laid out.
    ''' </summary>
    Private Sub SetupFormOnLoad()
        Start_SmartSyncLicense()
        Start_VisualStyler()
        AppAndProjectVARS.LoadAppVARS()
        mnuResults.Enabled = False
        mnuAllGraphs.Enabled = False
        btnResults2.Enabled = False
        LayoutOutputCharts()
    End Sub

    ''' <summary>
    ''' A project has been read into the document: it is shown, and the default project is no longer
    ''' loaded.
    ''' </summary>
    Private Sub PrjOpenSuccessfully(ByVal opened As Boolean)
        If Not opened Then Exit Sub
        gbLoadDefaults = False
        RefreshUI(False)
    End Sub

#End Region

#Region "Input, corrections and results"

    ''' <summary>
    ''' Ends a pending edit, so the calculation reads what was typed last.
    ''' </summary>
    Private Sub PrepareInput()
        dgSoil.FinishEditing()
        dgFieldTest.FinishEditing()
    End Sub

    ''' <summary>
    ''' Hands the SPT correction settings to the calculation object as soon as they change.
    ''' </summary>
    Private Sub UpdateCorrections()
        With m_LiqParams.SPTCorrections
            .ApplyCorrections = chkCorrections.Checked
            .BoreholeDiameter = cmbCB.SelectedIndex + 1
            .EnergyRatio = Val(txtER.Text)
            .Sampler = cmbCS.SelectedIndex + 1
            .OverburdenMethod = cmbCn.SelectedIndex + 1
            .Update()
        End With
    End Sub

    ''' <summary>
    ''' Soil class from the fines content: fine-grained (clay) from 50 % fines up, sand below.
    ''' </summary>
    Private Function DescribeSoil(ByVal fc As String) As String
        Return StringTable.GetText(IIf(Val(fc) >= 50, 15252, 15276))
    End Function

    Private Sub SelectAllTextInControl(ByVal owner As Form, ByVal controlName As String)
        For Each c As Control In owner.Controls.Find(controlName, True)
            If TypeOf c Is TextBoxBase Then c.Focus() : DirectCast(c, TextBoxBase).SelectAll()
        Next
    End Sub

    ''' <summary>
    ''' Appends one row of a project file's table text to a grid.
    ''' </summary>
    Private Sub fillGridWithPastedData(ByVal grid As C1FlexGrid, ByVal rowText As String, ByVal separator As String)
        If rowText <> "" Then ImportLineASCII(grid, rowText, separator)
    End Sub

    ''' <summary>
    ''' Copies the settings on the form into the project document (the inverse of RefreshUI).
    ''' </summary>
    Private Sub SaveAllData()
        With thisLiquefactionAssessment
            .Corrections.ApplyCorrections = chkCorrections.Checked
            .Corrections.ER = Val(txtER.Text)
            .Corrections.Cn = cmbCn.SelectedIndex + 1
            .Corrections.CB = cmbCB.SelectedIndex + 1
            .Corrections.CS = cmbCS.SelectedIndex + 1
            .SoilProfile.GWT.Level = Val(txtGWT.Text)
            .DataType = IIf(rbVs.Checked, LiquefactionDataType.VS, IIf(rbBPT.Checked, LiquefactionDataType.CPT, LiquefactionDataType.SPT))
            .BDT.BDTMethod = IIf(rbBDT_HarderSeed.Checked, Liquefaction.enuBDTMethod.NCEER, cmbBDT_Method.SelectedIndex + 2)
            .BDT.ApplyDepthCorrection = chkBDT_ApplyDepthCorrection.Checked
            .BDT.DepthCorrectionMethod = cmbBDT_DepthCorrectionMethod.SelectedIndex + 1
            .ThinLayerMethod = tlcMethod
            .CPTParameters.ThinLayerMethod = thinLayerMethod
            .CRRcurves.deterministicCurve_NCEER1997 = btnCRR1.Checked
            .CRRcurves.deterministicCurve_Youd2001 = btnCRR2.Checked
            .CRRcurves.deterministicCurve_Idriss2003 = btnCRR3.Checked
            .CRRcurves.deterministicCurve_Moss2006 = btnCRR4.Checked
            .CRRcurves.deterministicCurve_Kayen2010 = btnCRR5.Checked
            .CRRcurves.deterministicCurve_Cetin2004 = btnCRR6.Checked
            .CRRcurves.empiricalCurve_Seed1983 = btnCRR7.Checked
            .CRRcurves.empiricalCurve_Vs_1996 = btnCRR8.Checked
            .CRRcurves.probabilisticCurve_Moss2006 = btnCRR9.Checked
            .CRRcurves.probabilisticCurve_Boulanger2012 = btnCRR10.Checked
            .UnitWeight.DoInterpolation = chkGI.Checked
            .UnitWeight.GradeBgFrom = Val(txtGIfrom.Text)
            .UnitWeight.GradeBgTo = Val(txtGIto.Text)
        End With
    End Sub

    ''' <summary>
    ''' Clears the header merging of the result grids before their headers are written again.
    ''' </summary>
    Private Sub ResetGridProperties()
        For Each g As C1FlexGrid In {dgCRR, dgPost, dgKsigma, dgDrySand}
            g.Rows(0).AllowMerging = False
            g.Rows(1).AllowMerging = False
        Next
    End Sub

    ''' <summary>
    ''' Draws the result charts from the result grids. The calculation lists each CRR method shown as
    ''' GetText(15544) &amp; its number &amp; GetText(15732), less the list's last character: the same strings
    ''' are looked for in it, and method i plots its CRR and safety-factor columns (13 + i, 24 + i).
    ''' </summary>
    Private Sub ShowLiqResults(ByVal columns As String)
        Dim sep As String = StringTable.GetText(15732), list As String = columns & sep.Substring(sep.Length - 1)
        Dim crr As New List(Of String), sf As New List(Of String)
        For i As Integer = 0 To 9
            If list.Contains(StringTable.GetText(15544) & CStr(i + 1) & sep) Then crr.Add(dgCRR.Cols(13 + i).Name) : sf.Add(dgCRR.Cols(24 + i).Name)
        Next
        crr.Add(StringTable.GetText(15358))
        sf.Add(StringTable.GetText(15656))
        InitChart(chFieldTests, StringTable.GetText(13928) & "|" & StringTable.GetText(13960))
        InitChart(chRd, StringTable.GetText(15322) & "|" & StringTable.GetText(15330))
        InitChart(chSigmaV, StringTable.GetText(13764) & "|" & StringTable.GetText(13788))
        InitChart(chDr, StringTable.GetText(15228))
        InitChart(chCRR, String.Join("|", crr))
        InitChart(chSafetyFactor, String.Join("|", sf))
        InitChart(chPL, StringTable.GetText(13826) & "|" & StringTable.GetText(13862))
        InitChart(chKsigma, StringTable.GetText(14778) & "|" & StringTable.GetText(14840) & "|" & StringTable.GetText(14826) & "|" & StringTable.GetText(14792), 0, "dgKsigma")
        InitChart(chGammaMax, StringTable.GetText(14388), 0, "dgPost")
        InitChart(chVerticalStrain, StringTable.GetText(14664), 0, "dgPost")
        InitChart(chVD, StringTable.GetText(14656), 0, "dgPost")
        InitChart(chLDI, StringTable.GetText(14536), 0, "dgPost")
        InitPostChart(chSr, StringTable.GetText(14316) & "|" & StringTable.GetText(14352))
        InitChart(chDrySand, StringTable.GetText(15056), 0, "dgDrySand")
    End Sub

    ''' <summary>
    ''' The design earthquake of the results caption: magnitude and peak ground acceleration.
    ''' </summary>
    Private Function GetEarthquakeDescription() As String
        Return "M " & m_LiqParams.SeismicInfo.M & ", PGA " & m_LiqParams.SeismicInfo.PGA & " g"
    End Function

    Private Sub RefreshResultDisplays()
        LayoutOutputCharts()
        tabOutputs.Refresh()
    End Sub

    ' Values of the report's assumption table
    Private Function GroundAcceleration() As Single
        Return CurrentProject.SeismicInfo.PGA * AmaxFactor
    End Function

    Private Function Rd() As Single
        If m_LiqParams.Results.Count = 0 Then Return 0
        Return m_LiqParams.Results.Average(Function(x) x.Rd)
    End Function

#End Region

#Region "Charts, calculation and the examples"

    Private Sub FillChart(ByVal chart As C1Chart)
        UpdateChartSPT()
        chart.Visible = True
        ShowChartWindow(chart)
        chart.Visible = False
    End Sub

    Private Sub RefreshCharts()
        UpdateChartSPT()
        picSoil.Invalidate()
    End Sub

    Private Function ComputeLS(ByVal showResults As Boolean) As Boolean
        SaveAllData()
        Return CalculateLiquefaction(showResults)
    End Function

    Private Sub GridAdjustments()
        SetUnitCaptions()
        FormatResultGridHeaders()
    End Sub

    ''' <summary>
    ''' The example projects of the Example menu, each in its own unit system, which becomes the stored one,
    ''' opened as mnuExample opens InitialData.sle.
    ''' </summary>
    Private Sub ExampleToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MetricExampleToolStripMenuItem.Click, USCustomaryExampleToolStripMenuItem.Click
        Dim metric As Boolean = sender Is MetricExampleToolStripMenuItem
        SaveSetting(strProductName, "Settings", "Default.Units", IIf(metric, 1, 2))
        InitializeUnits(False)
        mnuOpenAll_Click(Application.StartupPath & IIf(metric, "/InitialData.sle", "/InitialDataUS.sle"), -1)
    End Sub

#End Region

End Class
End Namespace
