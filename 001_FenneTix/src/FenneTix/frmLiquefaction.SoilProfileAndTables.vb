' Draws a soil profile onto a Graphics surface from the soil-layer grid (dgSoil) and the
' field-test grid (dgFieldTest), and handles editing, importing, deleting, exporting and printing
' of the form's grids. DrawSoilProfile sums layer thicknesses to get a depth scale, then paints
' the water table, layers, an optional gradation band, labels, depth ticks and the field-test
' polyline scaled by getFTmaxValue. Grid Enter/Leave events switch the table menu on and off, and
' the menu commands act on Me.ActiveControl, treating the focused control as a C1FlexGrid.
' Deleting rows and importing field tests both end with RefreshCharts so the plots follow the
' tables.
Option Explicit On
Imports System.IO
Imports System.Drawing.Drawing2D
Imports NovoTools.NovoStrings
Imports SkinSoft.VisualStyler
Imports C1.Win.C1FlexGrid
Imports C1.Win.C1Chart
Imports System.Globalization.CultureInfo
Imports System.Drawing.Printing
Imports System.Management
Namespace FenneTix
Partial Public Class frmLiquefaction
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' While True, DrawSoilProfile returns at once without even clearing the surface.
    ''' </summary>
    Private _PlottingData As Boolean

#Region "Event Handlers"
    Private Sub mnuGraph_InputInsitu_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuGraph_InputInsitu.Click
        FillChart(chSPT)
    End Sub

    'Draws the soil profile with the field test data
    Private Sub DrawSoilProfile(ByVal d As Graphics)
        ' Any failing step, such as reading ToString from an empty cell, is skipped and drawing
        ' carries on with the next statement.
        On Error Resume Next
        If d Is Nothing Or _PlottingData Then Exit Sub
        d.Clear(Color.White)

        ' The loops read rows 1 to Count-2 only, so with fewer than 3 rows there is no layer and
        ' the surface is left plain white.
        If Me.dgSoil.Rows.Count < 3 Then
            Exit Sub
        End If

        Dim intColor As Color = New Color

        Dim intTotalDepth As Single
        Dim intCurrentDepth As Single
        Dim intCurrentLayerWidth As Single
        Dim intLayerWidth As Single
        Dim intLegendStartY As Single
        Dim intGraphStartyAt As Single = 40
        Dim intX As Single
        Dim intScale As Single
        Dim i As Integer = 0
        ' Column 0 holds each layer's thickness; rows with an empty thickness cell add nothing.
        For i = 1 To Me.dgSoil.Rows.Count - 2
            If Not Me.dgSoil.Rows(i).Item(0) Is Nothing Then intTotalDepth = intTotalDepth + Val(Me.dgSoil.Rows(i).Item(0).ToString)
        Next
        ' The \ operator rounds the Single to Long before halving, so the result is always odd: 14
        ' gives 7*2+1 = 15, while 13 or 12.3 both give 6*2+1 = 13.
        intTotalDepth = (intTotalDepth \ 2 + 0.5) * 2
        ' The 30-pixel right margin holds the depth axis at intLayerWidth+5 and its numbers at
        ' intLayerWidth+12; intX is never assigned, so everything starts at x = 0.
        intLayerWidth = Me.picSoil.Width - 30
        intCurrentDepth = 0
        intLegendStartY = 50
        ' Pixels per unit of depth over the whole picture height; a 450-pixel box with depth 15
        ' gives 30.
        intScale = Me.picSoil.Height / intTotalDepth
        Dim graph As Graphics = d
        Dim intHatchBrush As HatchBrush

        Dim intGWTBorderPen As Pen

        ' The water table is hatched from the txtGWT depth down to the rounded total depth before
        ' the layers are drawn. Because the layer colours have alpha 100, the hatch still shows
        ' through them.
        intHatchBrush = New HatchBrush(HatchStyle.Wave, Color.FromArgb(255, 0, 0, 250), Color.Transparent)
        intGWTBorderPen = New Pen(Color.Blue, 2)
        ' Setting Brush replaces the pen colour, so the water-table line is drawn light blue, 2
        ' pixels wide.
        intGWTBorderPen.Brush = Brushes.LightBlue
        graph.FillRectangle(intHatchBrush, New Rectangle(intX, intGraphStartyAt + Val(Me.txtGWT.Text) * intScale, intLayerWidth, (intTotalDepth - Val(Me.txtGWT.Text)) * intScale))
        graph.DrawLine(intGWTBorderPen, intX, CSng(intGraphStartyAt + Val(Me.txtGWT.Text) * intScale), intLayerWidth, CSng(intGraphStartyAt + Val(Me.txtGWT.Text) * intScale))

        For i = 1 To Me.dgSoil.Rows.Count - 2
            If Not Me.dgSoil.Rows(i).Item(0) Is Nothing Then
                intCurrentLayerWidth = Val(Me.dgSoil.Rows(i).Item(0).ToString)

                If Not Me.dgSoil.Rows(i).Item(1) Is Nothing Then
                    ' Matching uses the lowercased cell text. A type with no match keeps the
                    ' previous layer's colour, and the first layer keeps the empty Color, which
                    ' fills with nothing visible.
                    Select Case (Me.dgSoil.Rows(i).Item(1)).ToString.ToLower
                        Case "s", StringTable.GetText(15276)
                            intColor = Color.FromArgb(100, Color.Yellow)
                        Case "c", StringTable.GetText(15252)
                            intColor = Color.FromArgb(100, Color.Orange)
                        Case "si", StringTable.GetText(15264)
                            intColor = Color.FromArgb(100, Color.Green)
                        Case "cl"
                            intColor = Color.FromArgb(100, Color.DarkBlue)
                    End Select
                End If


                graph.FillRectangle(New SolidBrush(intColor), New Rectangle(intX, (intGraphStartyAt + intCurrentDepth * intScale), intLayerWidth, (intCurrentLayerWidth * intScale)))
                ' The aqua strip is intX+7, which is 7 pixels wide at the left edge, and marks
                ' layers whose bearing column is ticked.
                If Me.dgSoil.Rows(i).Item(CSL_SOIL_ConsiderBearing) Then
                    graph.FillRectangle(New SolidBrush(Color.Aqua), New Rectangle(intX, (intGraphStartyAt + intCurrentDepth * intScale), intX + 7, (intCurrentLayerWidth * intScale)))
                End If
                intCurrentDepth = intCurrentDepth + intCurrentLayerWidth
            End If
        Next i

        'if user chose to show Gradation Info
        If chkGI.Checked Then
            intHatchBrush = New HatchBrush(HatchStyle.Divot, Color.Black, Color.Chocolate)
            Dim intGIStartY, intGIEndY, intLoopCounter As Single
            intGIStartY = intGraphStartyAt + Val(txtGIfrom.Text) * intScale
            intGIEndY = intGraphStartyAt + Val(txtGIto.Text) * intScale
            ' Starts at 2% of the width and steps by 4.8%. Each strip is half a step wide, so the
            ' band alternates hatch and gap. With a width of 400 the strips start at 8, 27.2, 46.4
            ' and so on, each 9.6 wide.
            For intLoopCounter = intX + 0.02 * intLayerWidth To intX + 0.98 * intLayerWidth Step 0.96 * intLayerWidth / 20
                graph.FillRectangle(intHatchBrush, New Rectangle(intLoopCounter, intGIStartY, 0.96 * intLayerWidth / 40, (intGIEndY - intGIStartY)))
            Next
        End If


        ' The logo sits in the 40-pixel band above the ground line, roughly centred on the layer
        ' width.
        graph.DrawImage(IMGSoniclogo, intX + intLayerWidth / 2 - 18.0!, intGraphStartyAt - 41, 43, 43)
        ' Two adjacent 1-pixel lines give a 2-pixel ground surface at the top of the profile.
        graph.DrawLine(Pens.Green, intX, intGraphStartyAt, intLayerWidth, intGraphStartyAt)
        graph.DrawLine(Pens.Green, intX, intGraphStartyAt + 1, intLayerWidth, intGraphStartyAt + 1)

        ' A second pass over the layers places the text labels after all fills, so no later
        ' rectangle covers them.
        intCurrentDepth = 0

        For i = 1 To Me.dgSoil.Rows.Count - 2
            If Not Me.dgSoil.Rows(i).Item(0) Is Nothing Then
                intCurrentLayerWidth = Val(Me.dgSoil.Rows(i).Item(0).ToString)
                If Not Me.dgSoil.Rows(i).Item(1) Is Nothing Then
                    graph.DrawString((Me.dgSoil.Rows(i).Item(1)).ToString.ToUpper & ": " & intCurrentLayerWidth & IIf(Units = UnitSystem.English, " ft", " m"), New Font("Tahoma", 11, FontStyle.Bold, GraphicsUnit.Pixel), Brushes.Black, intX + 120, (intGraphStartyAt + intCurrentDepth * intScale))
                End If
                intCurrentDepth = intCurrentDepth + intCurrentLayerWidth
            End If
        Next

        'draw depth legend
        d.DrawLine(Pens.Gray, intLayerWidth + 5, intGraphStartyAt, intLayerWidth + 5, intGraphStartyAt + intCurrentDepth * intScale)
        ' The loop runs to the summed thickness of the drawn layers. Ticks are 6 pixels long at
        ' even depths and 3 pixels at odd ones; numbers appear at every unit in English units and
        ' every 5 otherwise.
        For i = 0 To intCurrentDepth
            d.DrawLine(Pens.Gray, intLayerWidth + 5, intGraphStartyAt + i * intScale, intLayerWidth + 5 + 3 * (2 - i Mod 2), intGraphStartyAt + i * intScale)
            If i Mod IIf(Units = UnitSystem.English, 1, 5) = 0 Then
                d.DrawString(i, Me.Font, Brushes.Gray, intLayerWidth + 12, intGraphStartyAt + i * intScale - 5)
            End If
        Next


        ' Field-test values are scaled so the largest one reaches half the layer width. With a
        ' maximum of 40 and a width of 400, a value of 20 plots at x = 100.
        Dim FTmaxValue As Single
        FTmaxValue = getFTmaxValue()

        ' Column 1 holds the test value (x) and column 0 the depth (y). Each iteration draws the
        ' segment from the previous point and marks that previous point; the final point is marked
        ' after the loop.
        Dim intX1 As Single = Val(Me.dgFieldTest.Rows(1).Item(1).ToString)
        Dim intY1 As Single = Val(Me.dgFieldTest.Rows(1).Item(0).ToString)
        Dim intX2 As Single
        Dim intY2 As Single

        Dim TestPen As New Pen(Color.Purple, 2), LabelFont As New Font("Tahoma", 8, FontStyle.Bold)
        For i = 2 To Me.dgFieldTest.Rows.Count - 1
            ' A row with an empty depth keeps the previous coordinates, so the last point is drawn
            ' again.
            If Not Me.dgFieldTest.Rows(i).Item(0) Is Nothing Then
                intX2 = Val(Me.dgFieldTest.Rows(i).Item(1).ToString)
                intY2 = Val(Me.dgFieldTest.Rows(i).Item(0).ToString)
            End If
            d.DrawLine(TestPen, intX1 / FTmaxValue * intLayerWidth / 2, intGraphStartyAt + intY1 * intScale, intX2 / FTmaxValue * intLayerWidth / 2, intGraphStartyAt + intY2 * intScale)
            d.FillEllipse(Brushes.LightGray, intX1 / FTmaxValue * intLayerWidth / 2 - 3, intGraphStartyAt + intY1 * intScale - 3, 6, 6)
            d.DrawEllipse(Pens.Black, intX1 / FTmaxValue * intLayerWidth / 2 - 3, intGraphStartyAt + intY1 * intScale - 3, 6, 6)
            ' The label prefix depends on which test kind is selected: "Vs=" when rbVs is checked,
            ' otherwise "N@1atm ~".
            If Me.chkShowPointLables.Checked Then d.DrawString(IIf(Me.rbVs.Checked, "Vs=" & intX1, "N@1atm ~" & intX1), LabelFont, Brushes.Black, intX1 / FTmaxValue * intLayerWidth / 2 + 3, intGraphStartyAt + intY1 * intScale - 6)
            intX1 = intX2
            intY1 = intY2
        Next
        d.FillEllipse(Brushes.LightGray, intX1 / FTmaxValue * intLayerWidth / 2 - 3, intGraphStartyAt + intY1 * intScale - 3, 6, 6)
        d.DrawEllipse(Pens.Black, intX1 / FTmaxValue * intLayerWidth / 2 - 3, intGraphStartyAt + intY1 * intScale - 3, 6, 6)
        TestPen.Dispose() : LabelFont.Dispose()
        graph = Nothing
    End Sub

    'To get the max value of all the field tests data
    Private Function getFTmaxValue() As Single
        ' The maximum of column 1 over rows 1 to Count-2, skipping rows with an empty depth. With
        ' no such row the result stays Single.MinValue.
        Dim temp As Single = Single.MinValue
        For i = 1 To Me.dgFieldTest.Rows.Count - 2
            If Not Me.dgFieldTest.Rows(i).Item(0) Is Nothing Then
                If Val(Me.dgFieldTest.Rows(i).Item(1).ToString) > temp Then
                    temp = Val(Me.dgFieldTest.Rows(i).Item(1).ToString)
                End If
            End If
        Next i
        Return temp
    End Function

    Private Sub DeleteRowSoil(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelRowSoil.Click
        CommonDeleteRow(Me.dgSoil)
    End Sub

    'Deletes the selected rows of a table after confirmation
    Private Sub CommonDeleteRow(ByVal grid As C1FlexGrid)
        Try
            With grid
                ' Removes the contiguous selected block r1..r2 inclusive, for example rows 3 to 5
                ' give a count of 3, and only after the user answers Yes.
                If .Selection.IsValid Then
                    If MsgBox("", MsgBoxStyle.YesNo Or MsgBoxStyle.Question) = MsgBoxResult.No Then
                        Exit Sub
                    End If
                    .Rows.RemoveRange(.Selection.r1, .Selection.r2 - .Selection.r1 + 1)
                    ' Selects row 1 after the removal and redraws the charts so they match the
                    ' shortened table. Any exception is shown in a message box instead of being
                    ' raised.
                    .Rows(1).Selected = True
                    RefreshCharts()
                End If
            End With
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub

    Private Sub DeleteRowSPT(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelRowSPT.Click
        CommonDeleteRow(Me.dgFieldTest)
    End Sub

    Private Sub dgSoil_AfterEdit(sender As Object, e As RowColEventArgs) Handles dgSoil.AfterEdit
        ' Editing the type column fills an empty description from DescribeSoil using the FC value;
        ' a description already typed is kept. SetData with True coerces the value to the column's
        ' type.
        If e.Col = 1 Then
            If Not dgSoil.Rows(e.Row).Item(CSL_SOIL_Description) Is Nothing Then
                If dgSoil.Rows(e.Row).Item(CSL_SOIL_Description).ToString = "" Then dgSoil.Rows(e.Row).Item(CSL_SOIL_Description) = DescribeSoil(CStr(dgSoil.Rows(e.Row).Item(CSL_SOIL_FC)))
            Else
                dgSoil.SetData(e.Row, CSL_SOIL_Description, DescribeSoil(CStr(dgSoil.Rows(e.Row).Item(CSL_SOIL_FC))), True)
            End If

        ElseIf e.Col = CSL_SOIL_P200 Then
            ' A P200 of 50 or more clears the bearing flag, for example 62 clears it and 49.9
            ' leaves it.
            If Val(CStr(dgSoil.Rows(e.Row).Item(CSL_SOIL_P200))) >= 50 Then
                dgSoil.Rows(e.Row).Item(CSL_SOIL_ConsiderBearing) = (False)
            End If
        End If
    End Sub

    'Handles the event of pressing the Import Button on Soil Profile Tab
    Private Sub ImportSoilTable(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImportSoil.Click
        ' Unlike the field-test import, no chart refresh follows.
        ImportTableAsCSV(Me.dgSoil, "")
    End Sub

    'Handles the event of pressing the Import Button on Field Tests Tab
    Private Sub btnimportSPT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImportSPT.Click
        ImportTableAsCSV(Me.dgFieldTest, "")
        RefreshCharts()
    End Sub

    'handles the clear table button
    Private Sub mnuTclear_Click(sender As Object, e As EventArgs) Handles mnuTclear.Click
        ' The active control is passed as the grid to clear, so the table menu acts on whichever
        ' grid has the focus.
        DeleteAllRows(Me.ActiveControl)
    End Sub

    'handles deleting the selected row from the table
    Private Sub mnuTdelete_Click(sender As Object, e As EventArgs) Handles mnuTdelete.Click
        CommonDeleteRow(Me.ActiveControl)
    End Sub

    'Enables the table menu when a table gets the focus
    Private Sub dgFieldTests_Enter(sender As Object, e As EventArgs) Handles dgFieldTest.Enter, dgPost.Enter, dgMovements.Enter, dgKsigma.Enter, dgCRR.Enter, dgDrySand.Enter, dgSoil.Enter
        mnuTables.Enabled = True


        ' The menu as a whole is enabled for every listed grid, but clear, delete and import are
        ' enabled only for the field-test and soil grids.
        mnuTclear.Enabled = sender Is dgFieldTest Or sender Is dgSoil
        mnuTdelete.Enabled = mnuTclear.Enabled
        mnuTimport.Enabled = mnuTclear.Enabled

    End Sub

    Private Sub dgFieldTests_Leave(sender As Object, e As EventArgs) Handles dgFieldTest.Leave, dgPost.Leave, dgMovements.Leave, dgKsigma.Leave, dgSoil.Leave, dgCRR.Leave
        mnuTables.Enabled = False

        ' On leaving the field-test or soil grid these items are disabled; on leaving any other
        ' listed grid they are enabled, while the whole menu stays disabled.
        mnuTclear.Enabled = Not (sender Is dgFieldTest Or sender Is dgSoil)
        mnuTdelete.Enabled = mnuTclear.Enabled
        mnuTimport.Enabled = mnuTclear.Enabled
    End Sub

    Private Sub mnuTimport_Click(sender As Object, e As EventArgs) Handles mnuTimport.Click
        ImportTableAsCSV(Me.ActiveControl, "")
    End Sub

    Private Sub SaveAsMSExcelFormat(sender As Object, e As EventArgs) Handles SaveAsMSExcelToolStripMenuItem.Click
        Try
            Dim f As New SaveFileDialog

            'Format Save file dialog
            With f
                ' Pressing Cancel leaves without saving. Otherwise the focused grid is written
                ' with fixed cells, visible cells only and merged ranges, and the file is then
                ' opened with its associated program.
                .Title = RI.Save
                .Filter = "Excel Files *.xls (*.xls)|*.xls|All Files (*.*)|*.*"
                .AddExtension = True
                .FileName = ""
                .FilterIndex = 1
                If .ShowDialog() = Windows.Forms.DialogResult.Cancel Then
                    Exit Sub
                End If

                CType(Me.ActiveControl, C1FlexGrid).SaveExcel(.FileName, RI.KNovo, FileFlags.IncludeFixedCells Or FileFlags.VisibleOnly Or FileFlags.SaveMergedRanges Or FileFlags.LoadMergedRanges)
                Process.Start(.FileName)
            End With
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try

    End Sub

    Private Sub PrintTableData(sender As Object, e As EventArgs) Handles PrintDataToolStripMenuItem.Click
        Try
            ' Prints the focused grid; the cast throws if the focus is not on a C1FlexGrid, and
            ' that error is shown in a message box.
            CType(Me.ActiveControl, C1FlexGrid).PrintGrid(RI.KNovo)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub lnkGraphSetting3_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkGraphSetting3.LinkClicked
        Dim p As New Point, s As New Size

        With Me.chFieldTests
            Try
                ' The size and location are saved first, so that the Finally block can put the
                ' chart back on tabPlot, visible, with its saved size and place, whether or not
                ' ShowChart succeeds.
                p = .Location
                s = .Size
                Dim MyProject As New NovoTools.Project(False)
                MyProject.ShowChart(chFieldTests, True)

            Catch ex As Exception
                MsgBox(ex.Message)
            Finally
                .Parent = tabPlot
                .Visible = True
                .Size = s
                .Location = p
            End Try
        End With
    End Sub

    Private Sub ShowOptions(sender As Object, e As EventArgs) Handles mnuPreferences.Click
        ShowOptions()
        ' The unit system the dialog saved becomes the program's: the captions follow it.
        InitializeUnits(False)
    End Sub

    Private Sub ShowOptions(Optional ChooseDefaults As Boolean = False)
        Try
            Dim MyOptions As New frmOptions
            ' ChooseDefaults opens the dialog on its second tab. Seismic information is shown only
            ' after the dialog closes and only if the dialog asked for it.
            If ChooseDefaults Then MyOptions.tabMain.SelectedIndex = 1
            MyOptions.ShowDialog()
            If MyOptions.blnShowSeismicInfo Then ShowSeismicInfo()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub

    Private Sub ShowDefaultCalculationPreferences(sender As Object, e As EventArgs) Handles btnOptions.Click
        ' After the dialog closes, the application variables are reloaded and then the unit
        ' captions are refreshed, in that order.
        ShowOptions(False)
        AppAndProjectVARS.LoadAppVARS()

        InitializeUnits(False)
    End Sub

#End Region

    'Stamp the Liq Install version number
    Public Sub AddAnnoToChart(ByVal ch As C1.Win.C1Chart.C1Chart)
        ' Each call adds a new label, so calling it twice stamps the chart twice. The text is the
        ' program name and assembly version, rotated 270 degrees and attached at offset 20,20 with
        ' the south compass setting.
        With ch.ChartLabels.LabelsCollection.AddNewLabel
            .Text = RI.ComputerProgram + " Version: " + My.Application.Info.Version.ToString
            .Style.Autowrap = True
            .Style.Font = New Font("Tahoma", 8, FontStyle.Regular, GraphicsUnit.Point)
            .Style.ForeColor = Color.DarkGray
            .Style.Rotation = RotationEnum.Rotate270
            .Compass = LabelCompassEnum.South
            .AttachMethodData.X = 20
            .AttachMethodData.Y = 20
            .Visible = True
        End With
    End Sub

End Class
End Namespace
