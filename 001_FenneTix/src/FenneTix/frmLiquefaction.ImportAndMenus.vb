' Brings borehole data into the liquefaction form and wires its menus and toolbar buttons to
' shared handlers. Both import paths fill dgFieldTest the same way: they cut the grid to its
' header row, then size it to the record count plus one. The SmartSync path can also fill dgSoil,
' the groundwater box and the project's single borehole. Units decides the depth units passed to
' importers and the captions shown. Menu items that open output tabs set tabMain before
' tabOutputs, and tabOutputs_SelectedIndexChanged then lays out the charts.
Imports C1.Win.C1FlexGrid
Imports System.Runtime.InteropServices
Imports JaldetiaTools
Imports JaldetiaTools.GeneralDefinitions_Jaldetia
Imports System.Management
Imports System.Drawing.Drawing2D
Imports C1.Win.C1Chart
Imports DalroVo

Namespace FenneTix
Partial Public Class frmLiquefaction
    Inherits Form


    ''' <summary>
    ''' The test type comes from whichever radio button is checked; if none is, xTestType keeps its
    ''' default enum value and is passed on as is.
    ''' </summary>
    Private Sub btnImportExcel_Click(ByVal d As Object, ByVal e As System.EventArgs) Handles btnImportExcel.Click, mnuImportExcel.Click
        Try

            Dim xTestType As JaldetiaTools.GeneralDefinitions_Jaldetia.enTestType
            If rbSPT.Checked = True Then
                xTestType = enTestType.SPT
            ElseIf rbBPT.Checked = True Then
                xTestType = enTestType.BPT
            ElseIf rbVs.Checked = True Then
                xTestType = enTestType.Vs
            End If
            ' The second argument is True only for metric units; a False result leaves the grid as
            ' it was.
            If CurrentProject.ImportFromExcel(xTestType, Units = UnitSystem.Metric) = False Then Exit Sub

            Dim I As Integer = 0
            dgFieldTest.Rows.Count = 1
            dgFieldTest.Rows.Count = CurrentProject.ExcelData.SPT_BDT_Vs.Count + 1
            For Each xData As stTestData In CurrentProject.ExcelData.SPT_BDT_Vs
                I = I + 1

                dgFieldTest(I, 0) = xData.Depth
                ' Math.Round rounds halves to the nearest even integer, so 12.5 becomes 12 and
                ' 13.5 becomes 14.
                dgFieldTest(I, 1) = Math.Round(xData.TestValue)
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub
    ''' <summary>
    ''' Rewrites captions for the unit system in Units; with On Error Resume Next a failing
    ''' assignment is skipped and the rest still run.
    ''' </summary>
    Private Sub SetUnitCaptions()
        On Error Resume Next
        If Units = UnitSystem.English Then
            lblUnits.Text = "ft and lb/ft3"
            lblUnits.ToolTipText = "A number of conversions has been carried out to convert the open data tyablee coordinates from degree decimal to meter,… Correlations used are applicable to the US geometrical system"
            chkGWT.Text = chkGWT.Text.Replace("m", "ft")
            dgFieldTest(0, 0) = "Depth (Ft)"
            dgSoil(0, 0) = "Depth (Ft)"
            ' This column is found by the name StringTable returns for the key, not by index, so
            ' it follows that text.
            dgSoil(0, StringTable.GetText(15236)) = "Total Unit Weight (lb/ft3)"
            dgSoil(0, 1) = "Soil Type"
            lblGIfrom.Text = lblGIfrom.Text.Replace("m", "ft")
            lblGIto.Text = lblGIto.Text.Replace("m", "ft")
            dgCRR(0, "Depth") = "Depth (Ft)"
            dgCRR(0, "TotalStress") = "Total Stress (psf)"
            dgCRR(0, "EffectiveStress") = "Effective Stress (psf)"
            dgPost(0, "EffectiveStress") = "Effective Stress (psf)"
            dgPost(0, "VerticalSettlement") = "Vertical Settlement (in)"
        Else
            lblUnits.Text = "m and kN/m3"
            lblUnits.ToolTipText = "A number of conversions has been carried out to convert the open data tyablee coordinates from degree decimal to meter,…"
            chkGWT.Text = chkGWT.Text.Replace("ft", "m")
            dgFieldTest(0, 0) = "Depth (m)"
            dgSoil(0, 0) = "Depth (m)"
            dgSoil(0, StringTable.GetText(15236)) = "Total Unit Weight (kN/m3)"
            dgSoil(0, 1) = "Soil Type"
            lblGIfrom.Text = lblGIfrom.Text.Replace("ft", "m")
            lblGIto.Text = lblGIto.Text.Replace("ft", "m")
            dgCRR(0, "Depth") = "Depth (m)"
            dgCRR(0, "TotalStress") = "Total Stress (kPa)"
            dgCRR(0, "EffectiveStress") = "Effective Stress (kPa)"
            dgPost(0, "EffectiveStress") = "Effective Stress (kPa)"
            dgPost(0, "VerticalSettlement") = "Vertical Settlement (cm)"
        End If
    End Sub
    Private Sub tabOutputs_SelectedIndexChanged(ByVal d As Object, ByVal e As System.EventArgs) Handles tabOutputs.SelectedIndexChanged
        ' Charts are laid out again whenever a different output tab is shown.
        Call LayoutOutputCharts()
    End Sub
    Private Sub tabOutputs_Resize(ByVal d As Object, ByVal e As System.EventArgs) Handles tabOutputs.Resize
        'necessary to end an error caused by the autoscale function in some cases.
        On Error Resume Next
        Call LayoutOutputCharts()
    End Sub
    Private Sub mnuCalculate_Click(ByVal d As Object, ByVal e As System.EventArgs) Handles mnuCalculate.Click
        Call CalculateLiquefaction(True)
    End Sub
    ''' <summary>
    ''' Columns 0 and 1 change the soil drawing, so picSoil is repainted for them only.
    ''' </summary>
    Private Sub dgSoil_CellChanged(ByVal d As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles dgSoil.CellChanged
        On Error Resume Next
        If e.Col < 2 Then
            Call picSoil.Invalidate()
        End If
        If e.Col = 1 Then 'Soil Type
            ' The displayed type is lowercased before matching; any text other than the four names
            ' leaves the column named by key 15312 unchanged.
            Select Case dgSoil.GetDataDisplay(e.Row, StringTable.GetText(15244)).ToLower
                Case "clay"
                    ' The value comes from clsSoilLayer.getDefaultD50 for the soil type typed in.
                    dgSoil.Rows(e.Row)(StringTable.GetText(15312)) = clsSoilLayer.getDefaultD50(enSoilType.Clay)
                Case "silt"
                    dgSoil.Rows(e.Row)(StringTable.GetText(15312)) = clsSoilLayer.getDefaultD50(enSoilType.Silt)
                Case "sand"
                    dgSoil.Rows(e.Row)(StringTable.GetText(15312)) = clsSoilLayer.getDefaultD50(enSoilType.Sand)
                Case "gravel"
                    dgSoil.Rows(e.Row)(StringTable.GetText(15312)) = clsSoilLayer.getDefaultD50(enSoilType.Gravel)
            End Select
        End If
    End Sub
    ''' <summary>
    ''' Shared by the database import buttons; it runs one SmartSync importer and copies only
    ''' Boreholes(0) into the form, and only if the user confirmed.
    ''' </summary>
    Private Sub ImportSmartsync(ByVal databaseType As SmartSync.enDatabaseType)
        Try
            Dim I As Integer = 0
            Dim cSS As New SmartSync
            With cSS
                If databaseType = SmartSync.enDatabaseType.LogPlot Then
                    ' IIf picks meters or feet from Units, so imported depths arrive in the form's
                    ' unit system.
                    .Import_LogPlot7(IIf(Units = UnitSystem.Metric, SmartSync.enDepthUnits.Meters, SmartSync.enDepthUnits.ft))
                ElseIf databaseType = SmartSync.enDatabaseType.GeoSystems Then
                    .Import_GeoSystem(IIf(Units = UnitSystem.Metric, SmartSync.enDepthUnits.Meters, SmartSync.enDepthUnits.ft))
                Else
                    .Import_SmartSync(IIf(Units = UnitSystem.Metric, SmartSync.enDepthUnits.Meters, SmartSync.enDepthUnits.ft), "", False, databaseType)
                End If
                ' When the import is not confirmed nothing in the project or the grids is changed.
                If .blnConfirmed = True Then
                    ' LogPlot and GeoSystem bring no title: it is left blank, for the calculation to ask.
                    CurrentProject.JobTitle = If(.Data.ProjectTitle, "")
                    CurrentProject.Testhole = .Data.Boreholes(0).Title
                    ' The project's boreholes are replaced by one made from the imported
                    ' coordinates; Val yields 0 for text with no leading number.
                    CurrentProject.Boreholes.Clear()
                    CurrentProject.AddBorehole("", 0, Val(.Data.Boreholes(0).Coords.X), Val(.Data.Boreholes(0).Coords.Y), Val(.Data.Boreholes(0).Coords.Z), -1)
                    ' SPT data and soil layers are asked about separately, so either can be kept
                    ' while the other is left as it was.
                    If MsgBox("Do you want to add SPT data to field test(N60)", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                        dgFieldTest.Rows.Count = 1

                        dgFieldTest.Rows.Count = .Data.Boreholes(0).SPT.Count + 1
                        For Each xSPT As SmartSync.stData_SPT In .Data.Boreholes(0).SPT
                            I = I + 1
                            ' Depths are rounded to two decimals and N60 goes in the column given
                            ' by vsCOL_GRIDTEST_SPT.
                            dgFieldTest(I, 0) = Math.Round(Val(xSPT.Depth), 2)
                            dgFieldTest(I, vsCOL_GRIDTEST_SPT) = xSPT.N60
                        Next
                    End If
                    If MsgBox("Do you want to add all soil layers to the soil database", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                        dgSoil.Rows.Count = 1
                        I = 0
                        dgSoil.Rows.Count = .Data.Boreholes(0).SoilLayers.Count + 1
                        For Each xLayer As SmartSync.stData_SoilLayer In .Data.Boreholes(0).SoilLayers
                            I = I + 1
                            ' Column 0 gets the absolute gap between the layer's two depths, not
                            ' its top depth: from 1.5 to 4.25 gives 2.75, and reversed depths give
                            ' the same.
                            dgSoil(I, 0) = Math.Abs(Math.Round(Val(xLayer.ToDepth - xLayer.FromDepth), 2))
                            ' Each imported layer is set to Clay and marked through column
                            ' CSL_SOIL_ConsiderBearing.
                            dgSoil(I, 1) = "Clay"
                            dgSoil(I, CSL_SOIL_ConsiderBearing) = True
                        Next
                    End If
                    ' Without a groundwater reading txtGWT keeps its previous text.
                    If .Data.Boreholes(0).GWT.Exists Then
                        txtGWT.Text = .Data.Boreholes(0).GWT.Level
                    End If

                End If
            End With
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub
    ''' <summary>
    ''' The split button's main click also imports from gINT.
    ''' </summary>
    Private Sub btnImport_gINT_Click(ByVal d As Object, ByVal e As System.EventArgs) Handles btnImport_gINT.Click, mnuImportgINT.Click, btnSmartSync.ButtonClick
        ImportSmartsync(SmartSync.enDatabaseType.gINT)
    End Sub
    Private Sub btnImportGAEA_Click(ByVal d As Object, ByVal e As System.EventArgs) Handles btnImportGAEA.Click, mnuImportGAEA.Click
        ImportSmartsync(SmartSync.enDatabaseType.GAEA)
    End Sub
    Private Sub btnImportGeoSystem_Click(ByVal d As Object, ByVal e As System.EventArgs) Handles btnImportGeoSystem.Click, mnuImportGeoSystem.Click
        ImportSmartsync(SmartSync.enDatabaseType.GeoSystems)
    End Sub
    Private Sub btnImportAccess_Click(ByVal d As Object, ByVal e As System.EventArgs) Handles btnImportAccess.Click, mnuImportAccess.Click
        ImportSmartsync(SmartSync.enDatabaseType.Access)
    End Sub

    Private Sub btnImportLogPlot_Click(ByVal d As Object, ByVal e As System.EventArgs) Handles btnImportLogPlot.Click
        ImportSmartsync(SmartSync.enDatabaseType.LogPlot)
    End Sub
    ''' <summary>
    ''' All ten CRR buttons share this handler, which passes the sender on.
    ''' </summary>
    Private Sub btnCRR_Click(ByVal d As Object, ByVal e As System.EventArgs) Handles btnCRR1.Click, btnCRR2.Click, btnCRR3.Click, btnCRR4.Click, btnCRR5.Click, btnCRR6.Click, btnCRR7.Click, btnCRR8.Click, btnCRR9.Click, btnCRR10.Click
        Call btnCRRtypeClicked(d)
    End Sub
    Private Sub btnCRRtypeClicked(ByVal d As Object)
        On Error Resume Next
        ' The sender is cast to ToolStripButton; if that fails, On Error Resume Next skips the
        ' image lines.
        Dim cObject As ToolStripButton = d
        ' The image shows the checked state, selected or not selected.
        If cObject.Checked Then
            cObject.Image = My.Resources.check_selected
        Else
            cObject.Image = My.Resources.check_notselected
        End If
    End Sub
    ''' <summary>
    ''' Runs the same image swap as btnCRRtypeClicked when the check state changes.
    ''' </summary>
    Private Sub btnCRR_CheckedChanged(ByVal d As Object, ByVal e As System.EventArgs) Handles btnCRR1.CheckedChanged, btnCRR2.CheckedChanged, btnCRR3.CheckedChanged, btnCRR4.CheckedChanged, btnCRR5.CheckedChanged, btnCRR6.CheckedChanged, btnCRR7.CheckedChanged, btnCRR8.CheckedChanged, btnCRR9.CheckedChanged, btnCRR10.CheckedChanged
        On Error Resume Next
        Dim cObject As ToolStripButton = d
        If cObject.Checked Then
            cObject.Image = My.Resources.check_selected
        Else
            cObject.Image = My.Resources.check_notselected
        End If
    End Sub
    Private Sub TabularDataToolStripMenuItem_Click(ByVal d As Object, ByVal e As System.EventArgs) Handles TabularDataToolStripMenuItem.Click
        ' tabOutputs is set straight to 3 here, so if it is already open no change event fires.
        tabMain.SelectedIndex = 1
        tabOutputs.SelectedIndex = 3
    End Sub
    Private Sub LiquefactionTrigerringToolStripMenuItem_Click(ByVal d As Object, ByVal e As System.EventArgs) Handles LiquefactionTrigerringToolStripMenuItem.Click
        On Error Resume Next
        tabMain.SelectedIndex = 1
        ' Going through -1 forces SelectedIndexChanged to fire even when tab 3 is already open, so
        ' tabOutputs_SelectedIndexChanged runs.
        tabOutputs.SelectedIndex = -1
        tabOutputs.SelectedIndex = 3
        tabTabular.SelectedIndex = 0
    End Sub
    Private Sub PostLiquefactionToolStripMenuItem_Click(ByVal d As Object, ByVal e As System.EventArgs) Handles PostLiquefactionToolStripMenuItem.Click
        On Error Resume Next
        tabMain.SelectedIndex = 1
        ' Same -1 step as above, so charts are laid out again before the post-liquefaction sub-tab
        ' is shown.
        tabOutputs.SelectedIndex = -1
        tabOutputs.SelectedIndex = 3
        tabTabular.SelectedIndex = 1
    End Sub

    Private Sub SoilIndexPlotsToolStripMenuItem_Click(ByVal d As Object, ByVal e As System.EventArgs) Handles SoilIndexPlotsToolStripMenuItem.Click
        tabMain.SelectedIndex = 1
        ' Each plot menu item opens tabMain page 1 and then one output tab, 0 to 2 for these
        ' three.
        tabOutputs.SelectedIndex = 0
    End Sub
    Private Sub SafetyFactorPlotsToolStripMenuItem_Click(ByVal d As Object, ByVal e As System.EventArgs) Handles SafetyFactorPlotsToolStripMenuItem.Click
        tabMain.SelectedIndex = 1
        tabOutputs.SelectedIndex = 1
    End Sub
    Private Sub PostLiquefactionPlotsToolStripMenuItem_Click(ByVal d As Object, ByVal e As System.EventArgs) Handles PostLiquefactionPlotsToolStripMenuItem.Click
        tabMain.SelectedIndex = 1
        tabOutputs.SelectedIndex = 2
    End Sub
    Private Sub btnOpen_Click(ByVal d As Object, ByVal e As System.EventArgs) Handles mnuOpen.Click, btnOpen.Click
        'the easiest way to handle these issues is to implement click even methods for both the menu and the button
        'then, activate one method inside the other. This way, the code can be modified at one place
        Call mnuOpenAll_Click("", -1)
        'For stoping resizing issue caused by drawing the soil profile being opened for multi layer cpt. This error will happen when more than one layer is mentioned in a cpt and the soil layer is not selected (for the last entry)
        Call picSoil.Invalidate()
    End Sub
    Private Sub mnuSaveAs_Click(ByVal d As Object, ByVal e As System.EventArgs) Handles mnuSave.Click, btnSave.Click, mnuSaveAs.Click
        ' Save, Save As and the toolbar Save all go to mnuSaveAll_Click with the same sender.
        Call mnuSaveAll_Click(d)
    End Sub

    ''' <summary>
    ''' A right click on any of the six grids opens the mnuTables drop-down.
    ''' </summary>
    Private Sub smGrid_MouseUp(ByVal d As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgSoil.MouseUp, dgFieldTest.MouseUp, dgPost.MouseUp, dgMovements.MouseUp, dgKsigma.MouseUp, dgCRR.MouseUp
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Right Then
            mnuTables.ShowDropDown()
        End If
    End Sub
    Private Sub lnkFieldTest_LinkClicked(ByVal d As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkFieldTest.LinkClicked, lnkCPTuData.LinkClicked
        ' chSPT stays hidden on the form and is made visible only for the ShowChartWindow call.
        chSPT.Visible = True
        Call ShowChartWindow(chSPT)
        chSPT.Visible = False
    End Sub
End Class
End Namespace
