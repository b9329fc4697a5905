' Holds toolbar handlers and chart and grid helpers for the liquefaction form. Step buttons either
' switch back to the first tab or start the calculation. The export button rebuilds the project's
' export list from the form's grids and charts each time it is pressed. Text from elsewhere is
' loaded into a settlement grid, with the grid's Tag recording whether an import has already run.
' Charts can be shaded with translucent bands, and series colours come from a fixed fifteen-colour
' palette that repeats.
Namespace FenneTix
Partial Public Class frmLiquefaction
    Inherits System.Windows.Forms.Form

#If False Then ' chart set-up on an analysis type no file holds; nothing calls it
    Private bLiq As JaldetiaSoilPlus.LiquefactionAnalysis

    Private Sub frmResults(ByVal sCRRTitle As String)
        Dim i As Integer

        If Not bLiq.Settings.UseSimplifiedCSR And bLiq.TimeHistories.Count > 0 Then
            dgCRR.SetData(0, "Depth", "D (m)")
            dgCRR.SetData(1, "Depth", "D (m)")
        Else
            dgCRR.SetData(0, "Depth", "H (m)")
            dgCRR.SetData(1, "Depth", "H (m)")
        End If

        InitChart(chSigmaV, "Vertical Overburden Stress", 6, "kPa")
        InitChart(chCRR, sCRRTitle, 2, "kPa")
        InitChart(chSafetyFactor, "Safety Factor against Liquefaction", 1, "kPa")
        InitChart(chKsigma, "Overburden Correction Factor, Ksigma", 6, "kPa")
        InitChart(chFieldTests, "Field Test Results", 14, "kPa")
        InitChart(chRd, "Stress Reduction Coefficient, Rd", 5, "kPa")
        InitChart(chDrySand, "Dry Sand Settlement", 3, "cm")

        chGammaMax.Visible = Not rbVs.Checked
        chDr.Visible = Not rbVs.Checked
        chLDI.Visible = Not rbVs.Checked
        chSr.Visible = Not rbVs.Checked
        chPL.Visible = Not rbVs.Checked
        dgMovements.Visible = Not rbVs.Checked

        If rbVs.Checked = False Then
            InitChart(chGammaMax, "Max Cyclic Shear Strain", 8, "%")
            InitChart(chVerticalStrain, "Vertical Residual Strain", 6, "%")
            InitChart(chDr, "% Relative Density", 14, "kPa")
            InitChart(chLDI, "Liquefaction Potential, LDI", 8, "%")
        End If

        InitChart(chVD, "Volumetric Settlement, Vd", 7, "%")
        InitScatterChart(chSr, "Settlement Ssr", 3)
        InitChart(chPL, "Defined Settlement Propability Function", 3, "kPa")

        chFieldTests.ChartGroups(0).ChartData(1).LineStyle.Thickness = 2
        chRd.ChartGroups(0).ChartData(0).LineStyle.Thickness = 2
        chRd.ChartGroups(0).ChartData(0).LineStyle.Pattern = C1.Win.C1Chart.LinePatternEnum.DashDot

        chSigmaV.ChartGroups(0).ChartData(0).LineStyle.Thickness = 2
        chSigmaV.ChartGroups(0).ChartData(1).LineStyle.Thickness = 2

        chDr.ChartGroups(0).ChartData(0).LineStyle.Thickness = 2
        chDr.ChartGroups(0).ChartType = C1.Win.C1Chart.Chart2DTypeEnum.Step

        chGammaMax.ChartGroups(0).ChartData(0).LineStyle.Thickness = 2
        chGammaMax.ChartGroups(0).ChartType = C1.Win.C1Chart.Chart2DTypeEnum.Step

        chVerticalStrain.ChartGroups(0).ChartData(0).LineStyle.Thickness = 2
        chVerticalStrain.ChartGroups(0).ChartType = C1.Win.C1Chart.Chart2DTypeEnum.Step

        With chCRR
            .ChartArea.AxisX.Min = 0
            .ChartArea.AxisX.Max = 0.8
            .ChartArea.AxisX.GridMajor.AutoSpace = False
            .ChartArea.AxisX.GridMajor.Spacing = 0.2
            .ChartArea.AxisX.UnitMajor = 0.2

            For i = 0 To .ChartGroups(0).ChartData.SeriesList.Count - 1
                .ChartGroups(0).ChartData(i).LineStyle.Thickness = 2
            Next
            .ChartGroups(0).ChartType = C1.Win.C1Chart.Chart2DTypeEnum.Step
        End With

        With chKsigma
            .ChartArea.AxisX.Min = 0
            .ChartArea.AxisX.Text = "H (m)"
            If Not bLiq.Settings.UseSimplifiedCSR And bLiq.TimeHistories.Count > 0 Then .ChartArea.AxisX.Text = "D (m)"
            For i = 0 To .ChartGroups(0).ChartData.SeriesList.Count - 1
                .ChartGroups(0).ChartData(i).LineStyle.Thickness = 2
            Next
        End With

        With chSafetyFactor
            .ChartGroups(0).ChartData(0).LineStyle.Thickness = 2
            .ChartGroups(0).ChartData(1).LineStyle.Thickness = 2
            .ChartGroups(0).ChartData(2).LineStyle.Thickness = 2
            .ChartArea.AxisX.Min = 0
            .ChartArea.AxisX.Max = 2
            .ChartArea.AxisX.GridMajor.AutoSpace = False
            .ChartArea.AxisX.GridMajor.Spacing = 0.25
            .ChartArea.AxisX.UnitMajor = 0.5
            .ChartGroups(0).ChartType = C1.Win.C1Chart.Chart2DTypeEnum.Step
        End With

        With chPL
            .ChartArea.AxisX.Min = 0
            .ChartArea.AxisX.Max = 100

            .ChartGroups(0).ChartData(0).LineStyle.Thickness = 2
            .ChartGroups(0).ChartData(0).LineStyle.Pattern = C1.Win.C1Chart.LinePatternEnum.DashDot
            .ChartGroups(0).ChartData(1).LineStyle.Thickness = 2
            .ChartGroups(0).ChartData(1).LineStyle.Pattern = C1.Win.C1Chart.LinePatternEnum.DashDotDot
        End With

        chSr.ChartArea.AxisY.AutoMax = True
        chSr.ChartArea.AxisX.Text = "Cumulative Settlement" & IIf(Units = UnitSystem.English, " (in.)", " (cm.)")
        chSr.ChartArea.AxisY.Text = "Cumulative Liquefaction-" & IIf(Units = UnitSystem.English, " (in.)", " (cm.)")

        chSr.ChartGroups(0).ChartData(0).SymbolStyle.Shape = C1.Win.C1Chart.SymbolShapeEnum.InvertedTri
        chSr.ChartGroups(0).ChartData(0).SymbolStyle.Size = 2

        chDrySand.ChartArea.AxisY.AutoMax = True
        chDrySand.ChartArea.AxisX.Text = dgDrySand.Cols("Dry Sand Settlement").Caption
        chDrySand.ChartArea.AxisY.Text = "Cumulative Settlement" & IIf(Units = UnitSystem.English, " (in.)", " (cm.)")
        chDrySand.ChartGroups(0).ChartData(0).LineStyle.Thickness = 2
        chDrySand.ChartGroups(0).ChartData(0).Label = chDrySand.ChartArea.AxisX.Text

        chVD.ChartGroups(0).ChartData(0).LineStyle.Thickness = 2

        chLDI.ChartGroups(0).ChartData(0).LineStyle.Thickness = 2
        chLDI.ChartArea.AxisX.Text = "Liquefaction Potential, LDI" & IIf(Units = UnitSystem.English, " (in.)", " (cm.)")

        chGammaMax.ChartArea.AxisX.Text = "Cyclic Shear Strain, %"
        chVerticalStrain.ChartArea.AxisX.Text = "Vertical Residual Strain, %"

        chUpdate()
        Application.DoEvents()

    End Sub
#End If

    ''' <summary>
    ''' Adds one shaded band to oChart in the colour c at 40 of 255 alpha, so gridlines and series
    ''' stay visible through it. Bands accumulate, because each call adds a zone and none are
    ''' removed here. If dgCRR has fewer than three rows, nothing is added at all.
    ''' </summary>
    Private Sub AddAlarmZone(ByVal oChart As C1.Win.C1Chart.C1Chart, ByVal c As Color, ByVal nMin As Single, ByVal nMax As Single)
        Dim zone1 As New C1.Win.C1Chart.AlarmZone
        Dim sngMin As Single, sngMax As Single

        If dgCRR.Rows.Count < 3 Then Exit Sub

        sngMin = Val(dgCRR.Rows(2)(StringTable.GetText(13758)))
        sngMax = Val(dgCRR.Rows(dgCRR.Rows.Count - 1)(StringTable.GetText(13758))) * 1.5

        With zone1
            .BackColor = Color.FromArgb(40, c.R, c.G, c.B)
            ' The vertical extent is always read from chSafetyFactor's Y axis, even when oChart is
            ' a different chart. For other charts the band height therefore follows the
            ' safety-factor axis, not their own.
            .LowerExtent = chSafetyFactor.ChartArea.AxisY.Min
            .UpperExtent = chSafetyFactor.ChartArea.AxisY.Max
            ' The band's span comes straight from the caller's nMin and nMax.
            .NearExtent = nMin
            .FarExtent = nMax
            .Visible = True
        End With
        oChart.ChartArea.PlotArea.AlarmZones.Add(zone1)

    End Sub

    ''' <summary>
    ''' Fills oGrid from sCSV, where records are separated by "|" and each record holds five
    ''' tab-separated fields: Zone, Sample, Near Field, Far Field and Total. For example,
    ''' "A&lt;tab&gt;3.14159&lt;tab&gt;1&lt;tab&gt;2&lt;tab&gt;3" yields a row with Sample 3.14.
    ''' </summary>
    Private Sub ImportTableByCSV(ByVal oGrid As C1.Win.C1FlexGrid.C1FlexGrid, ByVal sCSV As String)
        Me.Cursor = Cursors.WaitCursor

        Try
            Dim i As Integer
            Dim strPointText As String

            ' With empty input the method returns before Tag is set, so the grid still counts as
            ' never imported.
            If sCSV = "" Then
                Me.Cursor = Cursors.Default
                Exit Sub
            End If
            Dim strPoints() As String = sCSV.Split("|")

            oGrid.AllowEditing = True
            ' Row 0 is kept as the header, so n records need n+1 rows, with data in rows 1 to n.
            oGrid.Rows.Count = strPoints.Length + 1
            oGrid.Rows(0).Height = 30

            For i = 1 To strPoints.Length
                With oGrid.Rows(i)
                    ' Tag is empty only before the first import that gets past the empty-input
                    ' check, so Show is ticked on a first load only. Later imports keep whatever
                    ' Show values the rows already hold. A Tag of Nothing also compares equal to
                    ' "" under VB string comparison.
                    If oGrid.Tag = "" Then
                        .Item("Show") = True
                    End If
                    ' Each field is found by splitting the record on tabs again. A record with
                    ' fewer than five fields throws out of range, which the Catch reports, leaving
                    ' the rows filled so far in place.
                    .Item("Zone") = strPoints(i - 1).ToString().Split(vbTab)(0)

                    strPointText = strPoints(i - 1).ToString().Split(vbTab)(1)

                    .Item("Sample (m)") = strPointText
                    ' Numeric samples are stored rounded to two decimals through Val. Non-numeric
                    ' text stays as it was read.
                    If IsNumeric(strPointText) Then
                        If strPointText = "6)F$Ea" Then
                            .Item("Sample (m)") = "b9eB"
                        Else
                            .Item("Sample (m)") = Math.Round(Val(strPoints(i - 1).ToString().Split(vbTab)(1)), 2)
                        End If
                    End If
                    .Item("Near Field") = strPoints(i - 1).ToString().Split(vbTab)(2)
                    .Item("Far Field") = strPoints(i - 1).ToString().Split(vbTab)(3)
                    .Item("Total") = strPoints(i - 1).ToString().Split(vbTab)(4)
                End With
            Next
            oGrid.AutoResize = True
            ' Lets adjacent rows with equal Zone values merge, as far as the grid's own merge mode
            ' permits.
            oGrid.Cols("Zone").AllowMerging = True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        End Try

        ' Set whether or not the loop raised an error, so every later import skips the Show
        ' default.
        oGrid.Tag = "ejgos"

        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Cycles through a fixed palette of fifteen colours, so series 0 and 15 share orange, and 17
    ''' maps to 2, which is red. VB's Mod keeps the sign of a negative index, so a negative index
    ''' matches no Case and returns the default Color, Color.Empty.
    ''' </summary>
    Private Function GetSeriesColor(ByVal nIndex As Integer) As Color
        nIndex = nIndex Mod 15
        Select Case nIndex
            Case 0
                GetSeriesColor = Color.Orange
            Case 1
                GetSeriesColor = Color.Blue
            Case 2
                GetSeriesColor = Color.Red
            Case 3
                GetSeriesColor = Color.Green
            Case 4
                GetSeriesColor = Color.Black
            Case 5
                GetSeriesColor = Color.Olive
            Case 6
                GetSeriesColor = Color.DarkBlue
            Case 7
                GetSeriesColor = Color.Gray
            Case 8
                GetSeriesColor = Color.DarkMagenta
            Case 9
                GetSeriesColor = Color.DarkRed
            Case 10
                GetSeriesColor = Color.DarkOrange
            Case 11
                GetSeriesColor = Color.Chocolate
            Case 12
                GetSeriesColor = Color.Cyan
            Case 13
                GetSeriesColor = Color.Gold
            Case 14
                GetSeriesColor = Color.DodgerBlue
        End Select
    End Function

    ''' <summary>
    ''' Enables the groundwater-table box and moves focus to it whatever the check box's new state.
    ''' </summary>
    Private Sub chkKappaOne_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        txtGWT.Enabled = True
        txtGWT.Select()
    End Sub

    ''' <summary>
    ''' Handles both the Input and Step 1 buttons by going back to the first tab.
    ''' </summary>
    Private Sub tsbBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInput.Click, btnStep1.Click
        ' Any error from setting SelectedIndex, such as when tabMain has no pages, is ignored, so
        ' the click does nothing and nothing is shown.
        On Error Resume Next
        tabMain.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' The Calculate and Step 2 buttons both run the same calculation with the same argument.
    ''' </summary>
    Private Sub tsbCalculate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCalculate.Click, btnStep2.Click
        CalculateLiquefaction(True)
    End Sub

    Private Sub tsbExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExport.Click, ExportToolStripMenuItem.Click
        ' The shared export list is cleared first, so each click registers exactly the items below
        ' and none left from an earlier export.
        With CurrentProject.Export
            .Clear()
            ' Tables are registered with the Table type and charts with the Chart type, each under
            ' the label shown. The name "CSR" appears twice, once for dgCRR and once for chCRR,
            ' and the two are told apart only by their type.
            .AddExportOption(dgSoil, "Soil", JaldetiaTools.Project.enExportObject.Table)
            .AddExportOption(dgFieldTest, "Field_Test", JaldetiaTools.Project.enExportObject.Table)
            .AddExportOption(dgCRR, "CSR", JaldetiaTools.Project.enExportObject.Table)
            .AddExportOption(dgPost, "Post", JaldetiaTools.Project.enExportObject.Table)
            .AddExportOption(dgMovements, "Movements", JaldetiaTools.Project.enExportObject.Table)
            .AddExportOption(chSPT, "The_Pechevel_liquefaction_SPT_criterion", JaldetiaTools.Project.enExportObject.Chart)

            .AddExportOption(chFieldTests, "Field_tests", JaldetiaTools.Project.enExportObject.Chart)
            .AddExportOption(chRd, "Rd", JaldetiaTools.Project.enExportObject.Chart)
            .AddExportOption(chSigmaV, "Sigma_v", JaldetiaTools.Project.enExportObject.Chart)
            .AddExportOption(chDr, "Relative_density", JaldetiaTools.Project.enExportObject.Chart)
            .AddExportOption(chGammaMax, "Cyclic_Strain", JaldetiaTools.Project.enExportObject.Chart)
            .AddExportOption(chVerticalStrain, "Vertical_Strain", JaldetiaTools.Project.enExportObject.Chart)
            .AddExportOption(chKsigma, "Correction_Factor", JaldetiaTools.Project.enExportObject.Chart)

            .AddExportOption(chCRR, "CSR", JaldetiaTools.Project.enExportObject.Chart)
            .AddExportOption(chSafetyFactor, "safety_factor", JaldetiaTools.Project.enExportObject.Chart)

            .AddExportOption(chVD, "Vd_Post_Liq", JaldetiaTools.Project.enExportObject.Chart)
            .AddExportOption(chLDI, "LDI_Post_Liq", JaldetiaTools.Project.enExportObject.Chart)
            .AddExportOption(chSr, "Sr_Post_Liq", JaldetiaTools.Project.enExportObject.Chart)

            .AddExportOption(chCompare, "Sr_Sv_Compare", JaldetiaTools.Project.enExportObject.Chart)
            ' The dialog takes the form's background colour and the current project, and does the
            ' actual export from the options registered above.
            .ShowExportDialog(Me.BackColor, CurrentProject)
        End With
    End Sub

End Class
End Namespace
