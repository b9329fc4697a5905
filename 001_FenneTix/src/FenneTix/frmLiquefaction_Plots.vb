' Builds the depth-profile charts for the liquefaction results and lays them out side by side on
' the output tab. It also wires the related menu items, option controls and tab changes. Grid data
' flows into C1Chart series: row 0 gives an axis title, row 1 a series label, and data starts at
' row 2, keyed by the depth column. Cells holding the "not computed" text (15416) become the
' -99999 hole value, so they appear as gaps. LayoutOutputCharts sizes each chart in sixths of the
' tab width through SetChartDefaults and adds colored alarm bands. Tab enter and leave handlers
' call ValidateInput and send the user back to the first tab when it fails.
Imports System.Drawing
Imports System.Drawing.Printing

Imports System.Text.RegularExpressions

Imports C1.Win.C1Chart
Imports C1.Win.C1FlexGrid

Imports NovoTools.frmDataPlot
Imports NovoTools.c1TrendPlotCtr


Namespace FenneTix
Partial Public Class frmLiquefaction
    Inherits System.Windows.Forms.Form


#Region " Variables "

    ''' <summary>
    ''' Set to True only while InitChart or InitPostChart rebuilds the GWT value label, then set
    ''' back to False.
    ''' </summary>
    Private mChartUpdating As Boolean

#End Region

#Region " Plot Form Routines "


    ''' <summary>
    ''' Plots each "|"-separated column of the chosen grid against its depth column (key 13758). Row 0
    ''' of the first column gives the axis title, row 1 of each column gives the series label, and
    ''' data starts at row 2.
    ''' </summary>
    Private Sub InitChart(ByVal chart As C1.Win.C1Chart.C1Chart, ByVal columns As String, Optional ByVal colorOffset As Byte = 0, Optional ByVal gridName As String = "dgCRR")

        ' The default grid is dgCRR. An empty name selects dgPost, and any other unmatched name
        ' keeps this new empty grid.
        Dim grid As New C1FlexGrid
        If gridName = "dgCRR" Then grid = dgCRR
        If gridName = "" Or gridName = "dgPost" Then grid = dgPost
        If gridName = "dgKsigma" Then grid = dgKsigma
        If gridName = "dgDrySand" Then grid = dgDrySand
        ' Returns before touching the chart, so an empty column list leaves the previous series in
        ' place.
        If columns = "" Then Exit Sub

        Dim group As ChartGroup
        Dim labelGWT As ValueLabel
        group = chart.ChartGroups(0)


        ' Clearing first lets repeated calls rebuild the chart rather than append to old series.
        group.ChartData.SeriesList.Clear()
        ' Must match the -99999 written below for cells marked as not computed (15416), so those depths show as gaps instead
        ' of plotted points.
        group.ChartData.Hole = -99999
        With chart
            ' Values go on X and depth on Y, so the X title comes from row 0 of the first listed
            ' column.
            .ChartArea.AxisX.Text = grid.Rows(0)(columns.Split("|")(0)).ToString.Trim

            .ChartArea.AxisX.GridMajor.Visible = True
            ' North puts the value axis at the top, and the reversed Y axis below makes depth grow
            ' downward, as in a boring log.
            .ChartArea.AxisX.Compass = CompassEnum.North
            .ChartArea.AxisX.Thickness = 1
            .ChartArea.AxisX.ForeColor = Color.Black


            .ChartArea.AxisY.Min = 0
            .ChartArea.AxisY.Thickness = 1
            .ChartArea.AxisY.Text = dgFieldTest.GetData(0, 0)
            .ChartArea.AxisY.ForeColor = Color.Black
            .ChartArea.AxisY.Reversed = True
            .ChartArea.AxisY.GridMajor.Visible = True
            .ChartArea.Style.Border.Thickness = 1

            .ChartArea.PlotArea.Boxed = True


            .BackColor = System.Drawing.Color.Transparent
            .ChartArea.PlotArea.BackColor = System.Drawing.Color.White


            .Legend.Compass = CompassEnum.East


            .UseAntiAliasedGraphics = True

            .Style.Border.BorderStyle = C1.Win.C1Chart.BorderStyleEnum.Solid
            .ChartArea.Style.Border.BorderStyle = C1.Win.C1Chart.BorderStyleEnum.Solid
            .ChartArea.Style.Border.Rounding.All = 0
            .ChartArea.Style.BackColor = System.Drawing.Color.Transparent


        End With

        ' For example, "A|B" splits into two names, so the legend shows; a single name hides it.
        If columns.Split("|").Length > 1 Then
            chart.Legend.Visible = True
        Else
            chart.Legend.Visible = False
        End If
        Dim series As ChartDataSeries
        Dim i As Integer
        Dim j As Integer
        For i = 0 To columns.Split("|").Length - 1


            group.ChartData.SeriesList.AddNewSeries()

            ' An error while labelling or styling a series is shown in a message box, and the loop
            ' still fills that series' data.
            Try

                series = group.ChartData.SeriesList(i)
                series.Label = grid.Rows(1)(columns.Split("|")(i)).ToString.Trim

                ' colorOffset shifts the palette index, so with offset 2 the first series takes
                ' color index 2.
                series.LineStyle.Color = GetSeriesColor(i + colorOffset)
                ' Patterns cycle through the first five enum values, so series 5 reuses pattern 0.
                series.LineStyle.Pattern = CType(i Mod 5, LinePatternEnum)

                series.LineStyle.Thickness = 1
                series.SymbolStyle.Color = series.LineStyle.Color
                series.SymbolStyle.Shape = C1.Win.C1Chart.SymbolShapeEnum.None
                series.SymbolStyle.Size = 2

            Catch ex As Exception
                MsgBox(ex.Message)
            End Try

            ' Rows whose depth cell is Nothing or blank are skipped for both X and Y, which keeps
            ' the two lists the same length. Val turns non-numeric depth text into 0.
            For j = 2 To grid.Rows.Count - 1
                If Not grid.Rows(j)(StringTable.GetText(13758)) Is Nothing Then
                    If Not grid.Rows(j)(StringTable.GetText(13758)).ToString.Trim = "" Then
                        group.ChartData(i).Y.Add(Val(grid.Rows(j)(StringTable.GetText(13758))))
                        ' The match is against the untrimmed cell text. Any other non-numeric text
                        ' goes through Val and plots at 0 instead of a gap.
                        If grid.Rows(j)(columns.Split("|")(i)).ToString = StringTable.GetText(15416) Then
                            group.ChartData(i).X.Add(-99999)

                        Else
                            group.ChartData(i).X.Add(Val(grid.Rows(j)(columns.Split("|")(i))))


                        End If


                    End If

                End If


            Next
        Next
        mChartUpdating = True
        ' Mixed annotation lets the GWT value label show together with the numeric axis ticks.
        chart.ChartArea.AxisY.AnnoMethod = AnnotationMethodEnum.Mixed
        ' Clearing first keeps a single GWT marker per call.
        chart.ChartArea.AxisY.ValueLabels.Clear()
        labelGWT = chart.ChartArea.AxisY.ValueLabels.AddNewLabel()
        With labelGWT
            .Appearance = C1.Win.C1Chart.ValueLabelAppearanceEnum.ArrowMarker

            .BackColor = Color.White
            .Text = "GWT"
            .Color = System.Drawing.Color.FromArgb(255, 105, 167, 215)
            .GridLine = True
            .Moveable = False
            ' Val gives 0 for empty or non-numeric text, which puts the marker at the top of the
            ' depth axis.
            .NumericValue = Val(txtGWT.Text)
            .MarkerSize = 10
        End With
        group = Nothing

        mChartUpdating = False
    End Sub

    ''' <summary>
    ''' Draws one HiLo band per depth from the first two names in columns (low and high ends), with
    ''' depth on the X axis. The list must name at least two columns, or any row whose first column
    ''' is not marked (15416) fails on the second name.
    ''' </summary>
    Private Sub InitPostChart(ByVal chart As C1.Win.C1Chart.C1Chart, ByVal columns As String, Optional ByVal colorOffset As Byte = 0)

        If columns = "" Then Exit Sub
        Dim group As ChartGroup
        Dim seriesIndex As Integer
        Dim labelGWT As ValueLabel
        group = chart.ChartGroups(0)
        group.ChartData.SeriesList.Clear()


        ' HiLo draws one bar per X value, running from its Y value to its Y1 value.
        group.ChartType = C1.Win.C1Chart.Chart2DTypeEnum.HiLo
        With chart
            .ChartArea.AxisX.Text = dgPost.Rows(0)(columns.Split("|")(0)).ToString.Trim
            ' With Inverted set below, the X axis (depth) runs vertically; Reversed and West put
            ' it on the left with depth increasing downward.
            .ChartArea.AxisX.Reversed = True
            .ChartArea.AxisX.Compass = CompassEnum.West
            .ChartArea.AxisX.Thickness = 1
            .ChartArea.AxisX.ForeColor = Color.Black
            .ChartArea.AxisX.GridMajor.Visible = True
            .ChartArea.AxisY.Min = 0
            .ChartArea.AxisY.Reversed = False
            ' After inversion, the Y values (the band ends) run along the top edge.
            .ChartArea.AxisY.Compass = CompassEnum.North
            .ChartArea.AxisY.Thickness = 1
            .ChartArea.AxisY.ForeColor = Color.Black
            .ChartArea.AxisY.GridMajor.Visible = True
            .Legend.Visible = False
            .ChartArea.Inverted = True

            .ChartArea.Style.BackColor = System.Drawing.Color.Transparent
            .ChartArea.PlotArea.BackColor = System.Drawing.Color.White
            .Style.Border.Rounding.All = 0
            .Style.Border.BorderStyle = C1.Win.C1Chart.BorderStyleEnum.Solid
            .ChartArea.Style.Border.BorderStyle = C1.Win.C1Chart.BorderStyleEnum.Solid
            .UseAntiAliasedGraphics = True
        End With
        ' A marked row gets the hole value in both Y and Y1, so no bar is drawn at that depth.
        group.ChartData.Hole = -99999
        group.ChartData.SeriesList.AddNewSeries()
        Dim series As ChartDataSeries
        series = group.ChartData.SeriesList(0)
        series.Label = dgPost.Rows(1)(columns.Split("|")(0)).ToString.Trim
        ' seriesIndex is never assigned and stays 0, so the color depends on colorOffset alone.
        series.LineStyle.Color = GetSeriesColor(seriesIndex + colorOffset)
        series.LineStyle.Pattern = LinePatternEnum.Solid
        series.LineStyle.Thickness = 3
        series = Nothing

        Dim row As Integer
        For row = 2 To dgPost.Rows.Count - 1
            If Not dgPost.Rows(row)(StringTable.GetText(13758)) Is Nothing Then
                If Not dgPost.Rows(row)(StringTable.GetText(13758)).ToString.Trim = "" Then
                    ' Here depth goes into X, unlike InitChart, where depth goes into Y.
                    group.ChartData(0).X.Add(Val(dgPost.Rows(row)(StringTable.GetText(13758))))
                    ' Only the first column is checked for the marker; the second column supplies
                    ' the high end just below.
                    If dgPost.Rows(row)(columns.Split("|")(0)).ToString = StringTable.GetText(15416) Then
                        group.ChartData(0).Y.Add(-99999)
                        group.ChartData(0).Y1.Add(-99999)
                    Else
                        group.ChartData(0).Y.Add(Val(dgPost.Rows(row)(columns.Split("|")(0))))
                        group.ChartData(0).Y1.Add(Val(dgPost.Rows(row)(columns.Split("|")(1))))

                    End If


                End If


            End If


        Next
        mChartUpdating = True
        chart.ChartArea.AxisY.ValueLabels.Clear()
        chart.ChartArea.AxisX.ValueLabels.Clear()
        ' The GWT label sits on the X axis because depth is on X in this chart.
        labelGWT = chart.ChartArea.AxisX.ValueLabels.AddNewLabel()
        chart.ChartArea.AxisX.AnnoMethod = AnnotationMethodEnum.Mixed
        With labelGWT
            .Appearance = C1.Win.C1Chart.ValueLabelAppearanceEnum.ArrowMarker

            .BackColor = Color.White
            .Text = "GWT"
            .Color = System.Drawing.Color.FromArgb(255, 125, 167, 215)
            .GridLine = True
            .Moveable = False
            .NumericValue = Val(txtGWT.Text)
            .MarkerSize = 10
        End With
        group = Nothing
        mChartUpdating = False
    End Sub


    Private Sub cmdReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        LayoutOutputCharts()
    End Sub

    Private Sub LayoutOutputCharts()
        ' A failure while placing one chart does not stop the remaining charts from being laid
        ' out.
        On Error Resume Next

        ' The second argument is a one-based slot and the third a width, both in sixths of the
        ' tab. Without rbVs, the first row starts at 1, 2.5, 4 and 5.5 with width 1.5, which tiles
        ' 0–1.5, 1.5–3, 3–4.5 and 4.5–6.
        SetChartDefaults(chFieldTests, 1, IIf(rbVs.Checked, 2, 1.5))
        SetChartDefaults(chRd, IIf(rbVs.Checked, 3, 2.5), IIf(rbVs.Checked, 2, 1.5))
        SetChartDefaults(chSigmaV, IIf(rbVs.Checked, 5, 4), IIf(rbVs.Checked, 2, 1.5))
        SetChartDefaults(chDr, 5.5, 1.5)
        SetChartDefaults(chCRR, 1, IIf(rbVs.Checked, 2, 1.5))
        SetChartDefaults(chKsigma, IIf(rbVs.Checked, 3, 2.5), IIf(rbVs.Checked, 2, 1.5))
        SetChartDefaults(chSafetyFactor, IIf(rbVs.Checked, 5, 4), IIf(rbVs.Checked, 2, 1.5))
        SetChartDefaults(chPL, 5.5, 1.5)
        ' The second row tiles the same way at width 1.2: 0–1.2, 1.2–2.4, 2.4–3.6 (chVD without
        ' rbVs), 3.6–4.8 and 4.8–6.
        SetChartDefaults(chGammaMax, 1, 1.2)
        SetChartDefaults(chVerticalStrain, 2.2, 1.2)
        SetChartDefaults(chVD, IIf(rbVs.Checked, 2.5, 3.4), IIf(rbVs.Checked, 3, 1.2))
        SetChartDefaults(chLDI, 4.6, 1.2)
        SetChartDefaults(chSr, 5.8, 1.2)


        ' Zones are cleared before adding, so repeated layouts do not stack duplicate bands.
        ' Safety factor bands: below 0.9 dark red, 0.9–1.1 yellow, 1.1–1000 green.
        chSafetyFactor.ChartArea.PlotArea.AlarmZones.Clear()
        AddAlarmZone(chSafetyFactor, Color.DarkRed, 0, 0.9)
        AddAlarmZone(chSafetyFactor, Color.Yellow, 0.9, 1.1)
        AddAlarmZone(chSafetyFactor, Color.DarkGreen, 1.1, 1000)


        ' Probability bands: 0–20 green, 20–32 yellow, 32–50 orange, 50–100 red.
        chPL.ChartArea.PlotArea.AlarmZones.Clear()
        AddAlarmZone(chPL, Color.Green, 0, 20)
        AddAlarmZone(chPL, Color.Yellow, 20, 32)
        AddAlarmZone(chPL, Color.Orange, 32, 50)
        AddAlarmZone(chPL, Color.Red, 50, 100)


        If chCRR.ChartGroups(0).ChartData.SeriesList.Count > 2 Then
            chCRR.Legend.Compass = CompassEnum.East
        Else
            chCRR.Legend.Compass = CompassEnum.East

        End If
    End Sub
    Private Sub SetChartDefaults(ByVal chart As C1.Win.C1Chart.C1Chart, ByVal position As Single, Optional ByVal widthFactor As Single = 1, Optional ByVal legendBottom As Boolean = False)

        ' Ten pixels of width and twenty of height are kept as margin inside the tab page.
        Dim areaWidth As Single = tabOutputs.Width - 10
        Dim areaHeight As Single = tabOutputs.Height - 20

        ' Worked example: a tab 610 wide gives an area of 600, so position 2.5 with width 1.5
        ' gives x = 150 and width = 150.
        chart.Width = areaWidth * widthFactor / 6

        chart.Height = areaHeight

        ' Every chart is placed at the top and given the full height, so charts differ only in
        ' horizontal slot.
        chart.Location = New Point((position - 1) * areaWidth / 6, 0)

        With chart.ChartArea
            .Margins.Top = 0
            .Margins.Bottom = 0
            .Margins.Right = 0
            .Margins.Left = 7

            .PlotArea.Boxed = False
        End With

        ' legendBottom defaults to False; LayoutOutputCharts passes no value, so its charts put
        ' the legend on the east side.
        If legendBottom Then
            chart.Legend.Compass = CompassEnum.South

        Else
            chart.Legend.Compass = CompassEnum.East

        End If

    End Sub

    Private Sub chkGI_CheckedChanged(sender As Object, e As EventArgs) Handles chkGI.CheckedChanged
        ' The range boxes are editable only while the box is checked. picSoil is repainted so its
        ' drawing follows the new state.
        Try
            txtGIfrom.Enabled = chkGI.Checked
            txtGIto.Enabled = chkGI.Checked
            txtGIfrom.Select()
            picSoil.Invalidate()
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation)


        End Try
    End Sub

    Private Sub rbBDT_Sy_CheckedChanged(sender As Object, e As EventArgs) Handles rbBDT_Sy.CheckedChanged
        ' The method list can be used only while this option is selected.
        cmbBDT_Method.Enabled = rbBDT_Sy.Checked
    End Sub

    Private Sub chkBDT_ApplyDepthCorrection_CheckedChanged(sender As Object, e As EventArgs) _
        Handles chkBDT_ApplyDepthCorrection.CheckedChanged
        ' Selecting index 2 raises an error when the list has fewer than three items; the error is
        ' ignored and the selection stays as it was.
        On Error Resume Next
        cmbBDT_DepthCorrectionMethod.Enabled = chkBDT_ApplyDepthCorrection.Checked
        If chkBDT_ApplyDepthCorrection.Checked Then
            If cmbBDT_DepthCorrectionMethod.Items.Count > 0 Then
                ' Checking selects the third entry.
                cmbBDT_DepthCorrectionMethod.SelectedIndex = 2
            End If
        Else
            ' Unchecking selects the last entry. With an empty list this is -1, which clears the
            ' selection.
            cmbBDT_DepthCorrectionMethod.SelectedIndex = cmbBDT_DepthCorrectionMethod.Items.Count - 1

        End If
    End Sub


    ''' <summary>
    ''' Each menu handler below opens the matching chart through ShowChartWindow.
    ''' </summary>
    Private Sub mnuGraph_Test_Click(sender As Object, e As EventArgs) Handles mnuGraph_Test.Click
        ShowChartWindow(chFieldTests)
    End Sub

    Private Sub mnuGraph_Dr_Click(sender As Object, e As EventArgs) Handles mnuGraph_Dr.Click
        ShowChartWindow(chDr)

    End Sub

    Private Sub MaximumCyclicShearStrainToolStripMenuItem_Click(sender As Object, e As EventArgs) _
        Handles MaximumCyclicShearStrainToolStripMenuItem.Click
        ShowChartWindow(chGammaMax)

    End Sub

    Private Sub OverburdenPressureToolStripMenuItem_Click(sender As Object, e As EventArgs) _
        Handles OverburdenPressureToolStripMenuItem.Click

        ShowChartWindow(chSigmaV)
    End Sub

    Private Sub CyclicResistanceRatioallSelectedToolStripMenuItem_Click(sender As Object, e As EventArgs) _
        Handles CyclicResistanceRatioallSelectedToolStripMenuItem.Click

        ShowChartWindow(chCRR)
    End Sub

    Private Sub SafetyFactorToolStripMenuItem_Click(sender As Object, e As EventArgs) _
        Handles SafetyFactorToolStripMenuItem.Click

        ShowChartWindow(chSafetyFactor)
    End Sub

    Private Sub VerticalSettlementToolStripMenuItem_Click(sender As Object, e As EventArgs) _
        Handles VerticalSettlementToolStripMenuItem.Click

        ShowChartWindow(chVD)

    End Sub

    Private Sub LateralDisplacementToolStripMenuItem_Click(sender As Object, e As EventArgs) _
        Handles LateralDisplacementToolStripMenuItem.Click

        ShowChartWindow(chLDI)

    End Sub

    Private Sub ResidualShearStrengthToolStripMenuItem_Click(sender As Object, e As EventArgs) _
        Handles ResidualShearStrengthToolStripMenuItem.Click

        ShowChartWindow(chSr)

    End Sub

    Private Sub tabInput_Leave(sender As Object, e As EventArgs) Handles tabInput.Leave
        ' On failed validation the user returns to the input tab; on success the input toolbar
        ' button is unchecked.
        If Not ValidateInput() Then
            tabMain.SelectedIndex = 0
        Else
            btnInput.Checked = False

        End If
    End Sub

    Private Sub ProbabilityOfLiquefactionToolStripMenuItem_Click(sender As Object, e As EventArgs) _
        Handles ProbabilityOfLiquefactionToolStripMenuItem.Click

        ShowChartWindow(chPL)


    End Sub

    Private Sub tabPlot_Enter(sender As Object, e As EventArgs) Handles tabPlot.Enter
        ' The plot tab runs the same check on entry, so outputs are not shown for invalid input.
        If Not ValidateInput() Then
            tabMain.SelectedIndex = 0
        End If
    End Sub


    Private Sub tlbHelp_Click(sender As Object, e As EventArgs) Handles tlbHelp.Click
        On Error Resume Next
        ' The help topic follows the current tab: tab 0 opens the input topic, any other tab opens
        ' the output topic. Errors from OpenFile are ignored.
        If tabMain.SelectedIndex = 0 Then
            Call OpenFile(Me, "LiqInputData")

        Else
            Call OpenFile(Me, "LiqOutput")

        End If

    End Sub

    ''' <summary>
    ''' Both range boxes share this handler, so editing either one repaints the soil picture.
    ''' </summary>
    Private Sub txtGIfrom_Leave(sender As Object, e As EventArgs) Handles txtGIfrom.Leave, txtGIto.Leave
        picSoil.Invalidate()
    End Sub

    Private Sub LinedoubleClick(sender As Object, e As EventArgs)

        ' Errors from opening the help topic are ignored.
        On Error Resume Next

        OpenFile(Me, "LiqOutput")
    End Sub

    Private Sub lnkHelp_LinkClicked(sender As Object, e As EventArgs) Handles lnkHelp5.Click

        ' Errors from opening the output help topic are ignored.
        On Error Resume Next

        OpenFile(Me, "LiqOutput")

    End Sub

#End Region

End Class
End Namespace
