' Runs one liquefaction analysis for the form: it reads the input grids and controls, converts
' imperial entries to metric, fills a fresh m_LiqParams, calls its Calculate, and writes the
' results back into the result grids, the movements table, the comparison chart and the summary
' label in display units. The order matters. PrepareInput and ValidateInput run before any state
' changes. Options, seismic info and the user CSR list are carried over from the previous
' m_LiqParams around the call to LoadAppVARS. Every input is set before Calculate, and the Results
' list is only read after it. The same five factors convert values inward before the calculation
' and outward after it, so a value round-trips unchanged: 10 ft × 0.3048 = 3.048 m, then 3.048 /
' 0.3048 = 10.
Option Explicit On
Imports C1.Win.C1Chart
Imports C1.Win.C1FlexGrid
Imports BelbeVan

Namespace FenneTix

    Partial Public Class frmLiquefaction
        Inherits System.Windows.Forms.Form

#Region "Calculations"
        Private Function CalculateLiquefaction(Optional blShowResults As Boolean = True) As Boolean

            Try
                ' The result is True unless the project-info dialog or ValidateInput stops the run
                ' early and returns False.
                CalculateLiquefaction = True

                PrepareInput()

                ' Each factor is 1 in metric mode, so inputs and outputs pass through unchanged.
                ' In imperial mode inputs are multiplied by these factors, and outputs are divided
                ' by them.
                Dim fFeetToMFactor As Single = IIf(Units = UnitSystem.Metric, 1, 0.3048)
                ' Used only on the way out, after metres are scaled by 100 to centimetres. For
                ' example, 0.0254 m × 100 = 2.54 cm, and 2.54 / 2.54 = 1 in.
                Dim in2cmFactor As Single = IIf(Units = UnitSystem.Metric, 1, 2.54)
                Dim psf2KPaFactor As Single = IIf(Units = UnitSystem.Metric, 1, 47.8803)
                Dim ftpsec2MsFactor As Single = IIf(Units = UnitSystem.Metric, 1, 0.3048)
                Dim pcf2KNm3Factor As Single = IIf(Units = UnitSystem.Metric, 1, 0.16025641025641027)

                ' Cleared first, so a run that stops at validation still counts as not saved.
                Me.m_blResultsSaved = False
                'Update project info
                If CurrentProject.JobTitle.Trim = "" Then If Not CurrentProject.EditProjectInfo(True, False, True, False, True) Then Return False
                ' A failed validation sends the user back to the first tab. It returns before the
                ' wait cursor is set, so the cursor needs no reset on this path.
                If Not ValidateInput() Then
                    tabMain.SelectedIndex = 0
                    Return False
                End If

                ' These are enabled as soon as input passes validation, before the calculation
                ' itself runs.
                btnResults2.Enabled = True
                mnuResults.Enabled = True
                mnuAllGraphs.Enabled = True

                ' Both the Catch block and the line after the Try reset this cursor.
                Cursor = Cursors.WaitCursor

                'define liq parameters
                Dim savedOptions As New clsLiqCalculationParameters.stOptions
                Dim savedSeismicInfo As New BelbeVan.Project.stSeismicInfo
                Dim savedUserCSRList As List(Of clsLiqCalculationParameters.stUserCSR)

                ' Copied out before m_LiqParams is replaced on the next line but two, so these
                ' choices survive the new instance.
                savedOptions = m_LiqParams.Options
                savedSeismicInfo = m_LiqParams.SeismicInfo
                savedUserCSRList = m_LiqParams.UserCSRList

                m_LiqParams = New clsLiqCalculationParameters
                ' The file name is kept only when the filename label contains that table text;
                ' otherwise the new instance gets an empty name.
                m_LiqParams.FileName = IIf(lblFilename.Text.Contains(StringTable.GetText(15222)), lblFilename.Text, "")

                '*get preferences from active design
                AppAndProjectVARS.LoadAppVARS()

                ' These are restored after LoadAppVARS, so the values from the previous
                ' run override anything the preferences set for these three members.
                m_LiqParams.Options = savedOptions
                m_LiqParams.SeismicInfo = savedSeismicInfo
                m_LiqParams.UserCSRList = savedUserCSRList

                ' Columns that depend on a blow-count test are hidden when shear-wave velocity
                ' (rbVs) is the selected test.
                dgPost.Cols(StringTable.GetText(14388)).Visible = Not rbVs.Checked
                dgCRR.Cols(StringTable.GetText(15228)).Visible = Not rbVs.Checked

                dgPost.Cols(StringTable.GetText(14536)).Visible = Not rbVs.Checked
                dgPost.Cols(StringTable.GetText(14546)).Visible = Not rbVs.Checked

                '*Earthquake info
                m_LiqParams.Earthquake.Method = EarthquakeMethod

                '*Correction factors
                With m_LiqParams
                    .SPTCorrections.IsDefault = False
                    .SPTCorrections.ApplyCorrections = chkCorrections.Checked
                    ' The combo boxes are zero-based and the stored values are one-based, so index
                    ' 0 becomes 1. With nothing selected, SelectedIndex is -1 and the value
                    ' becomes 0.
                    .SPTCorrections.BoreholeDiameter = cmbCB.SelectedIndex + 1
                    ' Val returns 0 for text that does not start with a number.
                    .SPTCorrections.EnergyRatio = Val(txtER.Text)
                    .SPTCorrections.Sampler = cmbCS.SelectedIndex + 1
                    .SPTCorrections.OverburdenMethod = cmbCn.SelectedIndex + 1
                    ' Update is called only after every correction field above is set, so it sees
                    ' the whole set of choices.
                    .SPTCorrections.Update()
                End With

                'BDT correction
                With m_LiqParams
                    If rbBDT_HarderSeed.Checked Then
                        .BDTCorrection.Method = clsLiqCalculationParameters.enBDTMethod.HarderSeed 'default
                    Else
                        ' The combo box maps index 0 to method value 2, index 1 to 3, and so on.
                        .BDTCorrection.Method = cmbBDT_Method.SelectedIndex + 2
                    End If

                    .BDTCorrection.ApplyDepthCorrection = chkBDT_ApplyDepthCorrection.Checked
                    .BDTCorrection.DepthCorrectionMethod = cmbBDT_DepthCorrectionMethod.SelectedIndex + 1

                End With

                ' If none of the three buttons is checked, TestType keeps whatever the new
                ' instance starts with.
                If rbSPT.Checked Then
                    m_LiqParams.TestType = clsLiqCalculationParameters.enTestType.SPT_N
                ElseIf rbBPT.Checked Then
                    m_LiqParams.TestType = clsLiqCalculationParameters.enTestType.BPT_N
                ElseIf rbVs.Checked Then
                    m_LiqParams.TestType = clsLiqCalculationParameters.enTestType.Vs
                End If

                'Test results
                For i As Integer = 1 To dgFieldTest.Rows.Count - 1
                    ' The loop starts at row 1, so row 0 is never read as data. A row is skipped
                    ' when either of the two named cells is Nothing; Or evaluates both tests,
                    ' which is harmless here.
                    If dgFieldTest.Rows(i)(StringTable.GetText(13758)) Is Nothing Or dgFieldTest.Rows(i)(StringTable.GetText(14862)) Is Nothing Then Continue For

                    Dim testval As Single = CSng(Val(dgFieldTest.Rows(i)(StringTable.GetText(14862)).ToString))
                    ' Velocity is the only test value that carries a length unit, so only it is
                    ' scaled. Blow counts pass through as entered.
                    If rbVs.Checked Then testval *= ftpsec2MsFactor 'convert to m/s
                    ' Depth is stored in metres: 20 ft becomes 6.096 m.
                    m_LiqParams.FieldTests.Add(New clsFieldTests(Val(dgFieldTest.Rows(i)(StringTable.GetText(13758)).ToString) * fFeetToMFactor, testval))
                Next

                'Soil Layers
                With m_LiqParams.SoilMedia
                    ' A groundwater level is always recorded. An empty txtGWT gives level 0.
                    .GWT.Exists = True
                    .GWT.Level = Val(txtGWT.Text) * fFeetToMFactor

                    Dim sSoilClass As String
                    Dim elSoilTipe As enSoilType
                    ' The loop stops at Count - 2, so the grid's last row is never read as a
                    ' layer.
                    For i As Integer = 1 To dgSoil.Rows.Count - 2
                        If dgSoil.Rows(i)(StringTable.GetText(13758)) Is Nothing Or dgSoil.Rows(i)(StringTable.GetText(15236)) Is Nothing Then Continue For
                        ' The cell text is lower-cased before it is compared with the four table
                        ' texts.
                        sSoilClass = dgSoil.Rows(i)(StringTable.GetText(15244)).ToString.ToLower

                        If sSoilClass = StringTable.GetText(15252) Then
                            elSoilTipe = enSoilType.Clay
                        ElseIf sSoilClass = StringTable.GetText(15264) Then
                            elSoilTipe = enSoilType.Silt
                        ElseIf sSoilClass = StringTable.GetText(15276) Then
                            elSoilTipe = enSoilType.Sand
                        ElseIf sSoilClass = StringTable.GetText(15288) Then
                            elSoilTipe = enSoilType.Gravel
                        End If

                        ' Empty cells are written back as 0 into the grid itself, so the user sees
                        ' 0 in them after the run.
                        If dgSoil.Rows(i)(StringTable.GetText(15304)) Is Nothing Then dgSoil.Rows(i)(StringTable.GetText(15304)) = 0
                        If dgSoil.Rows(i)(StringTable.GetText(13978)) Is Nothing Then dgSoil.Rows(i)(StringTable.GetText(13978)) = 0

                        ' Depth, unit weight and the last value are converted to metric; the other
                        ' two numbers go in as entered. CBool reads the check cell; an empty cell
                        ' gives False.
                        .AddLayer(CSng(Val(dgSoil.Rows(i)(StringTable.GetText(13758)).ToString) * fFeetToMFactor), CSng(Val(dgSoil.Rows(i)(StringTable.GetText(15236)).ToString) * pcf2KNm3Factor), elSoilTipe, CSng(Val(dgSoil.Rows(i)(StringTable.GetText(13978)).ToString)), _
                                                 CSng(Val(dgSoil.Rows(i)(StringTable.GetText(15312)).ToString)), CBool(dgSoil.Rows(i)(StringTable.GetText(14306))), _
                                                 CSng(Val(dgSoil.Rows(i)(StringTable.GetText(15304)).ToString) * psf2KPaFactor))
                    Next


                End With

                'Liquefaction
                With m_LiqParams.GroundImprovement
                    .GIEnabled = chkGI.Checked
                    ' The range is written only when the option is checked. Otherwise GIFrom and
                    ' GITo keep the new instance's values.
                    If chkGI.Checked Then
                        .GIFrom = Val(txtGIfrom.Text) * fFeetToMFactor
                        .GITo = Val(txtGIto.Text) * fFeetToMFactor
                    End If
                End With

                'amax factor
                m_LiqParams.AmaxFactor = AmaxFactor

                ' Each CRR method is switched on by its toolbar button. The same buttons later
                ' decide which CRR and SF columns are shown.
                m_LiqParams.CRRMethods.Method1 = btnCRR1.Checked
                m_LiqParams.CRRMethods.Method2 = btnCRR2.Checked
                m_LiqParams.CRRMethods.Method3 = btnCRR3.Checked
                m_LiqParams.CRRMethods.Method4 = btnCRR4.Checked
                m_LiqParams.CRRMethods.Method5 = btnCRR5.Checked

                m_LiqParams.CRRMethods.Method6 = btnCRR6.Checked
                m_LiqParams.CRRMethods.Method7 = btnCRR7.Checked
                m_LiqParams.CRRMethods.Method8 = btnCRR8.Checked
                m_LiqParams.CRRMethods.Method9 = btnCRR9.Checked
                m_LiqParams.CRRMethods.Method10 = btnCRR10.Checked

                ' Every input must be set before this call; the Results list read below comes from
                ' it.
                m_LiqParams.Calculate()

                '*clear result data grids
                dgCRR.Rows.Count = 2
                ' These grids are cut back to their first two rows, and grCorrectionDetails to one
                ' row, so rows from the previous run are removed before new rows are added.
                dgPost.Rows.Count = 2
                dgKsigma.Rows.Count = 2
                grCorrectionDetails.Rows.Count = 1
                dgDrySand.Rows.Count = 2

                ' Each result adds exactly one row to each of the four result grids, so row n of
                ' each grid describes the same result.
                For Each sl As clsLiqAnalysisResult In m_LiqParams.Results
                    dgCRR.Rows.Add()
                    dgPost.Rows.Add()
                    dgKsigma.Rows.Add()
                    dgDrySand.Rows.Add()

                    'dgCRR
                    With dgCRR.Rows(dgCRR.Rows.Count - 1)
                        ' The depth goes back to display units and is rounded to 2 places.
                        .Item(StringTable.GetText(13758)) = Math.Round(CDbl(sl.Depth / fFeetToMFactor), 2)
                        .Item(StringTable.GetText(15322)) = Math.Round(CDbl(sl.Rd), 3)
                        .Item(StringTable.GetText(15330)) = Math.Round(CDbl(sl.Rd_IB), 3)
                        .Item(StringTable.GetText(13788)) = Math.Round(CDbl(sl.SigmaEff / psf2KPaFactor), 2)
                        .Item(StringTable.GetText(13764)) = Math.Round(CDbl(sl.Sigma / psf2KPaFactor), 2)
                        .Item(StringTable.GetText(13928)) = Math.Round(sl.TestValue / IIf(rbVs.Checked, ftpsec2MsFactor, 1))

                        If rbVs.Checked Then
                            ' Velocity is converted back by dividing by the same factor used on
                            ' input.
                            .Item(StringTable.GetText(13960)) = Math.Round(CDbl(sl.CorrectedTestValue.Vs / ftpsec2MsFactor))
                        Else
                            .Item(StringTable.GetText(13960)) = Math.Round(CDbl(sl.CorrectedTestValue.SPT_BaseValue))
                        End If

                        .Item(StringTable.GetText(15228)) = Math.Round(CDbl(sl.InferredDr), 1)

                        .Item(StringTable.GetText(14032)) = Math.Round(CDbl(sl.Cn), 2)
                        .Item(StringTable.GetText(14024)) = Math.Round(CDbl(sl.Co), 2)

                        .Item(StringTable.GetText(13978)) = Math.Round(CDbl(sl.FinesContent), 1)
                        .Item(StringTable.GetText(15358)) = Math.Round(CDbl(sl.CSR), 3)
                        .Item(StringTable.GetText(15368)) = Math.Round(CDbl(sl.CSR_IB), 3)
                        ' These three columns are shown only with the simplified CSR. The
                        ' visibility is reset on every pass, so with no results it is left as it
                        ' was.
                        dgCRR.Cols(StringTable.GetText(15368)).Visible = m_LiqParams.SeismicInfo.UseSimplifiedCSR
                        dgCRR.Cols(StringTable.GetText(15330)).Visible = m_LiqParams.SeismicInfo.UseSimplifiedCSR
                        dgCRR.Cols(StringTable.GetText(15322)).Visible = m_LiqParams.SeismicInfo.UseSimplifiedCSR

                        ' Shown when the CSR values come from the user list instead.
                        lblUserCSR.Visible = Not m_LiqParams.SeismicInfo.UseSimplifiedCSR
                        lblUserCSR2.Visible = Not m_LiqParams.SeismicInfo.UseSimplifiedCSR

                        'correction details
                        grCorrectionDetails.Rows.Add()

                        ' Because the grid was cut to one row, the first result lands in row 0 and
                        ' each later one in the next row. The newest row stays empty.
                        With grCorrectionDetails.Rows(grCorrectionDetails.Rows.Count - 2)
                            .Item(StringTable.GetText(13758)) = Math.Round(CDbl(sl.Depth / fFeetToMFactor), 2)
                            .Item(StringTable.GetText(15384)) = Math.Round(CDbl(sl.CorrectionDetails.Ce), 2)
                            .Item(StringTable.GetText(15392)) = Math.Round(CDbl(sl.CorrectionDetails.Cr), 2)
                            .Item(StringTable.GetText(15400)) = Math.Round(CDbl(sl.CorrectionDetails.Cb), 2)
                            .Item(StringTable.GetText(15408)) = Math.Round(CDbl(sl.CorrectionDetails.Cs), 2)
                            .Item(StringTable.GetText(14024)) = Math.Round(CDbl(sl.Co), 2)
                        End With

                        ' The value -1 marks a plastic layer. Every CRR/SF cell from column 13
                        ' onward, and every dgPost cell after column 0, gets the same table text
                        ' instead of a number.
                        If sl.SafetyFactor = -1 Then 'Plastic => Step 1
                            For y As Integer = 13 To dgCRR.Cols.Count - 1
                                .Item(y) = StringTable.GetText(15416)
                            Next
                            For y As Integer = 1 To dgPost.Cols.Count - 1
                                dgPost.Rows(dgPost.Rows.Count - 1).Item(y) = StringTable.GetText(15416)
                            Next
                        Else
                            ' Every CRR is rounded to 2 places. The named columns must exist in
                            ' dgCRR, or the lookup throws into the Catch block.
                            .Item(StringTable.GetText(15422)) = Math.Round(CDbl(sl.CRR_NCEER1997), 2)
                            .Item(StringTable.GetText(15434)) = Math.Round(CDbl(sl.CRR_BoulangerIdriss2004), 2)
                            .Item(StringTable.GetText(15446)) = Math.Round(CDbl(sl.CRR_VancouverTaskForce2007), 2)
                            .Item(StringTable.GetText(15458)) = Math.Round(CDbl(sl.CRR_CetinSeed2004), 2)
                            .Item(StringTable.GetText(15470)) = Math.Round(CDbl(sl.CRR_ChineseCode), 2)
                            .Item(StringTable.GetText(15482)) = Math.Round(CDbl(sl.CRR_Seed1993), 2)
                            .Item(StringTable.GetText(15494)) = Math.Round(CDbl(sl.CRR_JapanBridgeCode), 2)
                            .Item(StringTable.GetText(15506)) = Math.Round(CDbl(sl.CRR_TokimatsuYoshimi1983), 2)
                            .Item(StringTable.GetText(15518)) = Math.Round(CDbl(sl.CRR_Shibata1981), 2)
                            .Item(StringTable.GetText(15530)) = Math.Round(CDbl(sl.CRR_Kokusho1983), 2)
                            .Item(StringTable.GetText(15544)) = Math.Round(CDbl(sl.CRR_ave), 2)

                            .Item(StringTable.GetText(15554)) = Math.Round(CDbl(sl.SF_NCEER1997), 2)
                            .Item(StringTable.GetText(15564)) = Math.Round(CDbl(sl.SF_BoulangerIdriss2004), 2)
                            .Item(StringTable.GetText(15574)) = Math.Round(CDbl(sl.SF_VancouverTaskForce2007), 2)
                            .Item(StringTable.GetText(15584)) = Math.Round(CDbl(sl.SF_CetinSeed2004), 2)
                            .Item(StringTable.GetText(15594)) = Math.Round(CDbl(sl.SF_ChineseCode), 2)
                            .Item(StringTable.GetText(15604)) = Math.Round(CDbl(sl.SF_Seed1993), 2)
                            .Item(StringTable.GetText(15614)) = Math.Round(CDbl(sl.SF_JapanBridgeCode), 2)
                            .Item(StringTable.GetText(15624)) = Math.Round(CDbl(sl.SF_TokimatsuYoshimi1983), 2)
                            .Item(StringTable.GetText(15634)) = Math.Round(CDbl(sl.SF_Shibata1981), 2)
                            .Item(StringTable.GetText(15644)) = Math.Round(CDbl(sl.SF_Kokusho1983), 2)

                            ' SafetyFactor is written after the per-method SF values. It is the
                            ' same value that is tested for -1 above.
                            .Item(StringTable.GetText(15656)) = Math.Round(CDbl(sl.SafetyFactor), 2)
                            'Thin layer PL
                            .Item(StringTable.GetText(13826)) = Math.Round(CDbl(sl.PL), 1)
                            .Item(StringTable.GetText(13862)) = Math.Round(CDbl(sl.PL_CetinSeed2004), 1)
                        End If

                    End With

                    'dgPost
                    With dgPost.Rows(dgPost.Rows.Count - 1)
                        ' This depth is stored without rounding, unlike the depth in dgCRR.
                        .Item(StringTable.GetText(13758)) = sl.Depth / fFeetToMFactor

                        ' The -1 marker is checked again because this With block writes the same
                        ' row of dgPost.
                        If sl.SafetyFactor = -1 Then  'Plastic => Step 1
                            For y As Integer = 1 To dgPost.Cols.Count - 1
                                .Item(y) = StringTable.GetText(15416)
                            Next
                        Else

                            ' Metres × 100 gives centimetres; in imperial mode, dividing by 2.54
                            ' gives inches. For example, 0.5 m becomes 50 cm, or 19.69 in.
                            .Item(StringTable.GetText(14262)) = Math.Round(CDbl(sl.z_t * 100.0F / in2cmFactor), 2)
                            .Item(StringTable.GetText(14284)) = Math.Round(CDbl(sl.z_b * 100.0F / in2cmFactor), 2)
                            .Item(StringTable.GetText(14220)) = Math.Round(CDbl(sl.dz * 100.0F / in2cmFactor), 2)
                            ' Each non-plastic row gets this flag set to True. The column becomes
                            ' editable only at the end of a completed run.
                            .Item(StringTable.GetText(14306)) = True
                            .Item(StringTable.GetText(14388)) = Math.Round(CDbl(sl.MaxShearStrain), 1)
                            .Item(StringTable.GetText(14664)) = Math.Round(CDbl(sl.dVstrain), 1)

                            .Item(StringTable.GetText(14558)) = Math.Round(CDbl(sl.dVD * 100.0F / in2cmFactor), 2)
                            .Item(StringTable.GetText(14656)) = Math.Round(CDbl(sl.VD * 100.0F / in2cmFactor), 2)

                            .Item(StringTable.GetText(14546)) = Math.Round(CDbl(sl.dLDI * 100.0F / in2cmFactor), 2)
                            .Item(StringTable.GetText(14536)) = Math.Round(CDbl(sl.LDI * 100.0F / in2cmFactor), 2)

                            ' A negative strength is shown as text instead of a number. IIf
                            ' evaluates both branches, and both are computable for any value.
                            .Item(StringTable.GetText(14316)) = IIf(sl.ResidualStrength.IdrissBoulanger.Lower < 0, StringTable.GetText(15416), Math.Round(CDbl(sl.ResidualStrength.IdrissBoulanger.Lower / psf2KPaFactor), 1))
                            .Item(StringTable.GetText(14352)) = IIf(sl.ResidualStrength.IdrissBoulanger.Upper < 0, StringTable.GetText(15416), Math.Round(CDbl(sl.ResidualStrength.IdrissBoulanger.Upper / psf2KPaFactor), 1))
                        End If
                    End With

                    'dgKsigma
                    With dgKsigma.Rows(dgKsigma.Rows.Count - 1)
                        ' This depth is stored unrounded, as in dgPost.
                        .Item(StringTable.GetText(13758)) = sl.Depth / fFeetToMFactor

                        ' Four Ksigma values per depth, each rounded to 2 places.
                        .Item(StringTable.GetText(14778)) = Math.Round(CDbl(sl.Ksigma.Cetin2004), 2)
                        .Item(StringTable.GetText(14840)) = Math.Round(CDbl(sl.Ksigma.Vancouver2007), 2)
                        .Item(StringTable.GetText(14826)) = Math.Round(CDbl(sl.Ksigma.NCEER1997), 2)
                        .Item(StringTable.GetText(14792)) = Math.Round(CDbl(sl.Ksigma.BoulangerIdriss2004), 2)
                    End With

                    'dgDrysand

                    With dgDrySand.Rows(dgDrySand.Rows.Count - 2)
                        ' Count - 2 leaves the newest row empty at the bottom. With the grid reset
                        ' to two rows, the first result goes to row 1, the second to row 2, and so
                        ' on.
                        .Item(StringTable.GetText(13758)) = Math.Round(CDbl(sl.Depth / fFeetToMFactor), 2)
                        .Item(StringTable.GetText(14262)) = Math.Round(CDbl(sl.z_t * 100.0F / in2cmFactor), 1)
                        .Item(StringTable.GetText(14284)) = Math.Round(CDbl(sl.z_b * 100.0F / in2cmFactor), 1)
                        .Item(StringTable.GetText(14220)) = Math.Round(CDbl(sl.dz * 100.0F / in2cmFactor), 1)

                        ' Settlement is converted from metres the same way as in dgPost, but
                        ' rounded to 1 place.
                        .Item(StringTable.GetText(15036)) = Math.Round(CDbl(sl.DrySand.dS * 100.0F / in2cmFactor), 1)
                        .Item(StringTable.GetText(15056)) = Math.Round(CDbl(sl.DrySand.dS_accum * 100.0F / in2cmFactor), 1)

                        ' Stress and modulus values are divided by the pressure factor, as in
                        ' dgCRR.
                        .Item(StringTable.GetText(15146)) = Math.Round(CDbl(sl.DrySand.T_ave / psf2KPaFactor), 2)
                        .Item(StringTable.GetText(15664)) = Math.Round(CDbl(sl.DrySand.Vol_Strain_1), 2)
                        .Item(StringTable.GetText(15674)) = Math.Round(CDbl(sl.DrySand.Vol_Strain_M), 2)
                        .Item(StringTable.GetText(15684)) = Math.Round(CDbl(sl.DrySand.Vol_Strain_lim), 2)
                        .Item(StringTable.GetText(15698)) = Math.Round(CDbl(sl.DrySand.ShearStrain), 2)

                        .Item(StringTable.GetText(15712)) = Math.Round(CDbl(sl.DrySand.K0), 2)
                        .Item(StringTable.GetText(15106)) = Math.Round(CDbl(sl.DrySand.G0 / psf2KPaFactor), 2)
                        ' _a keeps 3 decimal places, where the neighbouring values keep 2.
                        .Item(StringTable.GetText(15720)) = Math.Round(CDbl(sl.DrySand._a), 3)
                        .Item(StringTable.GetText(15726)) = Math.Round(CDbl(sl.DrySand._b), 2)
                    End With
                Next


                ' This collects one entry for each visible CRR column and is passed to
                ' ShowLiqResults.
                Dim resultcolumnlist As String
                'visible CRR columns
                For i As Integer = 0 To tlbCRR.Items.Count - 1
                    Dim tlb As ToolStripButton = tlbCRR.Items(i)
                    ' The fixed indices tie the grid layout to the toolbar: button i toggles CRR
                    ' column 13 + i and SF column 24 + i. The offset of 11 must match the dgCRR
                    ' column order.
                    dgCRR.Cols(13 + i).Visible = tlb.Checked
                    dgCRR.Cols(24 + i).Visible = tlb.Checked
                    ' Each entry holds the column's one-based number between two table texts. For
                    ' example, with the buttons at positions 0 and 2 checked, entries 1 and 3 are
                    ' added, each followed by the separator text.
                    If dgCRR.Cols(13 + i).Visible Then resultcolumnlist &= StringTable.GetText(15544) + CStr(i + 1) + StringTable.GetText(15732)
                Next
                ' Only one trailing character is cut, and only when the list ends with the
                ' separator text.
                If resultcolumnlist.EndsWith(StringTable.GetText(15732)) Then resultcolumnlist = resultcolumnlist.Substring(0, resultcolumnlist.Length - 1)

                ' These are applied after the column loop, so for a Vs test they stay hidden
                ' whatever the toolbar says.
                dgCRR.Cols(StringTable.GetText(15228)).Visible = Not rbVs.Checked
                dgCRR.Cols(StringTable.GetText(13826)).Visible = Not rbVs.Checked
                dgCRR.Cols(StringTable.GetText(13862)).Visible = Not rbVs.Checked
                dgCRR.Cols(StringTable.GetText(14024)).Visible = Not rbVs.Checked
                dgCRR.Cols(StringTable.GetText(15544)).Visible = Not rbVs.Checked

                ' The SPT correction views, the post-liquefaction charts and grids, and the
                ' movement table apply only to blow-count tests.
                lnkCorrectionDetails.Visible = Not rbVs.Checked
                mnuSPTcorrections.Visible = Not rbVs.Checked

                chGammaMax.Visible = Not rbVs.Checked
                chVD.Visible = Not rbVs.Checked
                chLDI.Visible = Not rbVs.Checked
                chVerticalStrain.Visible = Not rbVs.Checked
                chSr.Visible = Not rbVs.Checked

                Label12.Visible = Not rbVs.Checked
                Label17.Visible = Not rbVs.Checked
                tabCompare.Visible = Not rbVs.Checked
                dgPost.Visible = Not rbVs.Checked

                dgMovements.Visible = Not rbVs.Checked
                txtLSI.Visible = Not rbVs.Checked
                With dgMovements
                    ' The table is rebuilt to eight rows on every run: row 0, six estimate rows
                    ' and the combined row 7.
                    .Rows.Count = 8
                    For j As Byte = 1 To 6
                        .SetData(j, 0, StringTable.GetText(15738))
                        .Rows(j).Height = 32
                    Next
                    .Rows(7).Height = 32
                    .SetData(7, 0, StringTable.GetText(15776))

                    .SetData(1, 1, StringTable.GetText(15818))
                    .SetData(2, 1, StringTable.GetText(15892))
                    .SetData(3, 1, StringTable.GetText(15918))
                    .SetData(4, 1, StringTable.GetText(15956))
                    .SetData(5, 1, StringTable.GetText(16004))
                    .SetData(6, 1, StringTable.GetText(16046))
                    .SetData(7, 1, StringTable.GetText(16094))

                    ' Estimates are converted to centimetres or inches and rounded to whole
                    ' numbers. The chart bar copies the rounded grid value, so the chart and the
                    ' table agree.
                    .SetData(1, StringTable.GetText(14862), Math.Round(CDbl(m_LiqParams.Movements.Estimates.Estimate1 * 100.0F / in2cmFactor)))
                    chCompare.ChartGroups(0).ChartData(0).X(0) = .GetData(1, StringTable.GetText(14862))

                    .SetData(2, StringTable.GetText(14862), Math.Round(CDbl(m_LiqParams.Movements.Estimates.Estimate2 * 100.0F / in2cmFactor)))
                    chCompare.ChartGroups(0).ChartData(1).X(0) = .GetData(2, StringTable.GetText(14862))

                    ' A negative estimate is shown as text, and its chart bar is cleared.
                    If m_LiqParams.Movements.Estimates.Estimate3 >= 0 Then
                        .SetData(3, StringTable.GetText(14862), Math.Round(CDbl(m_LiqParams.Movements.Estimates.Estimate3 * 100.0F / in2cmFactor)))
                        chCompare.ChartGroups(0).ChartData(2).X(0) = .GetData(3, StringTable.GetText(14862))

                        ' A displayed value equal to one table text is replaced by another for
                        ' display only. The chart keeps the number set just before.
                        If .GetData(3, StringTable.GetText(14862)) = StringTable.GetText(16150) Then .SetData(3, StringTable.GetText(14862), StringTable.GetText(16156))

                    Else
                        ' A negative estimate is shown as text and its bar is set to 0.
                        .SetData(3, StringTable.GetText(14862), StringTable.GetText(16174))
                        chCompare.ChartGroups(0).ChartData(2).X(0) = 0
                    End If
                    If m_LiqParams.Movements.Estimates.Estimate4 >= 0 Then
                        .SetData(4, StringTable.GetText(14862), Math.Round(CDbl(m_LiqParams.Movements.Estimates.Estimate4 * 100.0F / in2cmFactor)))
                        chCompare.ChartGroups(0).ChartData(3).X(0) = .GetData(4, StringTable.GetText(14862))

                        If .GetData(4, StringTable.GetText(14862)) = StringTable.GetText(16150) Then .SetData(4, StringTable.GetText(14862), StringTable.GetText(16156))
                    Else
                        .SetData(4, StringTable.GetText(14862), StringTable.GetText(16174))
                        chCompare.ChartGroups(0).ChartData(3).X(0) = 0
                    End If
                    ' Estimate5 has no negative check, so its value is always written as a number.
                    .SetData(5, StringTable.GetText(14862), Math.Round(CDbl(m_LiqParams.Movements.Estimates.Estimate5 * 100.0F / in2cmFactor)))
                    chCompare.ChartGroups(0).ChartData(4).X(0) = .GetData(5, StringTable.GetText(14862))
                    ' The raw LSI string is written first. The Select below may replace it with a
                    ' table text, and it always sets txtLSI for the listed values.
                    .SetData(6, StringTable.GetText(14862), m_LiqParams.Movements.Estimates.LSI)

                    ' LSI is a string. Val reads the part after the first "=", so "LSI=30" gives
                    ' 30. A value that is not listed leaves txtLSI unchanged, and a string with no
                    ' "=" throws into the Catch below.
                    ' -1 (the method does not apply) shows as an estimate that does not apply.
                    Select Case Val(m_LiqParams.Movements.Estimates.LSI.Split("="c)(1))
                        Case -1
                            .SetData(6, StringTable.GetText(14862), StringTable.GetText(16174))
                            txtLSI.Text = ""
                        Case 5
                            txtLSI.Text = LsiTexts.Level5()
                        Case 10
                            txtLSI.Text = LsiTexts.Level10()
                        Case 30
                            txtLSI.Text = LsiTexts.Level30()
                        Case 50
                            txtLSI.Text = LsiTexts.Level50()
                        Case 70
                            txtLSI.Text = LsiTexts.Level70()
                    End Select


                    ' The combined value fills row 7 and has no chart bar.
                    .SetData(7, StringTable.GetText(14862), Math.Round(CDbl(m_LiqParams.Movements.Combined * 100.0F / in2cmFactor)))
                End With

                ' The column list built above decides what ShowLiqResults presents.
                ShowLiqResults(resultcolumnlist)

                ' On success the view moves to the second tab.
                tabMain.SelectedIndex = 1

                ' This overwrites cell (0, 0) with a text that depends on the unit system.
                grCorrectionDetails.SetData(0, 0, IIf(Units = UnitSystem.Metric, StringTable.GetText(16184), StringTable.GetText(16206)))

                ' The summary appends the rounded value from GetSummaryValue to the earthquake
                ' description.
                Label31.Text = StringTable.GetText(16230) + GetEarthquakeDescription() + _
                                StringTable.GetText(16376) + _
                                CStr(Math.Round(CDbl(m_LiqParams.GetSummaryValue()), 2))

                RefreshResultDisplays()

                ' Editing of the flag column is allowed only after a run has reached this point.
                dgPost.Cols(StringTable.GetText(14306)).AllowEditing = True
            Catch ex As Exception
                ' An exception anywhere above resets the cursor and reports the message. The
                ' results written up to that point stay in the grids.
                Cursor = Cursors.Default
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, StringTable.GetText(16410))
            End Try
            ' This runs after both a completed run and a caught exception.
            Cursor = Cursors.Default
        End Function

#End Region


    End Class

End Namespace
