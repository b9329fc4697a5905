' Loads field-test and soil tables into the flex grids from delimited text files, sets up the form
' on load, asks about saving on close, builds the recent-files menu, and draws the SPT depth
' chart. ImportTableAsCSV finds the first numeric line, picks a delimiter from it, and hands each
' line to ImportLineASCII, which appends it as a grid row. The pbStopUpdateSPTChart flag is shared
' state. While it is True, cell edits do not rebuild the chart and imports do not repaint picSoil.
' Load and UpdateChartSPT set it around their own grid and chart work.
Imports System.IO
Imports System.Math
Imports C1.Win.C1FlexGrid
Imports JaldetiaTools

Namespace FenneTix
Partial Public Class frmLiquefaction
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' When True, dgFieldTest_CellChanged skips UpdateChartSPT and ImportTableAsCSV skips
    ''' picSoil.Invalidate.
    ''' </summary>
    Private pbStopUpdateSPTChart As Boolean
    Private pcProj As Liquefaction

    ''' <summary>
    ''' With no aFileName a file dialog is shown, and Cancel returns before the grid is touched.
    ''' Once a file is chosen, the grid is cut to its header row first, so any failure leaves only
    ''' that row.
    ''' </summary>
    Private Sub ImportTableAsCSV(ByVal dg As C1.Win.C1FlexGrid.C1FlexGrid, Optional ByVal aFileName As String = "")

        Dim ln As String, Delimeter As String
        Dim oFD As New OpenFileDialog, sr As StreamReader

        If aFileName = "" Then
            oFD.Title = LIQ_IMPORT_TABLE & IIf(dg Is dgSoil, MSG_SOIL_GRID_NAME, MSG_SPT_GRID_NAME) & ""
            oFD.FileName = ""
            oFD.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData
            oFD.Filter = FILE_CSV
            If oFD.ShowDialog = System.Windows.Forms.DialogResult.Cancel Then Exit Sub
        Else
            oFD.FileName = aFileName
        End If

        Cursor = System.Windows.Forms.Cursors.WaitCursor

        Try
            ' Keeps only row 0, the fixed header row.
            dg.Rows.Count = 1

            sr = New StreamReader(oFD.FileName)

            ' Skips header and text lines until a non-empty line starts with a digit. For example,
            ' "Depth,N" is skipped and "1.5,12" stops the loop. If no line qualifies, the last
            ' line read goes on to delimiter detection.
            Do Until sr.EndOfStream
                ln = sr.ReadLine.Trim

                If ln <> "" AndAlso IsNumeric(ln.Substring(0, 1)) Then Exit Do
            Loop

            ' The checks run in a fixed order: semicolon, tab, comma, pipe, then space. For "1.5,
            ' 12" the comma wins over the space because it is checked first. For "1,5;12" the
            ' semicolon wins, so the comma stays inside the first field.
            If ln.Contains(";") Then
                Delimeter = ";"
            ElseIf ln.Contains(vbTab) Then
                Delimeter = vbTab
            ElseIf ln.Contains(",") Then
                Delimeter = ","
            ElseIf ln.Contains("|") Then
                Delimeter = "|"
            ElseIf ln.Contains(Chr(32)) Then
                Delimeter = Chr(32)
            Else
                Cursor = System.Windows.Forms.Cursors.Default
                MsgBox(MSG_COULD_NOT_IDENTIFY_DELIMETER, MsgBoxStyle.Critical)
                ' Leaves the grid with only its header. The Finally block still closes the reader,
                ' and picSoil is still invalidated below.
                Exit Try
            End If

            ' The first data line was already read by the search loop, so it is imported here
            ' before reading the rest.
            ImportLineASCII(dg, ln, Delimeter)

            Do Until sr.EndOfStream
                ln = sr.ReadLine.Trim
                ' A blank line ends the import, so anything after it in the file is ignored.
                If ln = "" Then Exit Do
                ImportLineASCII(dg, ln, Delimeter)
            Loop

            sr.Close()

        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            ' sr is Nothing here if the StreamReader constructor threw, for example on a missing
            ' file.
            If sr IsNot Nothing Then sr.Close()
        End Try

        If Not pbStopUpdateSPTChart Then picSoil.Invalidate()

        Cursor = System.Windows.Forms.Cursors.Default
    End Sub

    ''' <summary>
    ''' Splits on the first character of Delimeter and writes the fields by position, starting at
    ''' column 0. On Error Resume Next makes any failing cell assignment, such as one beyond the
    ''' last column, be skipped while the loop goes on.
    ''' </summary>
    Private Sub ImportLineASCII(ByVal dg As C1.Win.C1FlexGrid.C1FlexGrid, ByVal ln As String, ByVal Delimeter As String)
        On Error Resume Next
        Dim vals() As String, i As Integer

        vals = ln.Split(CChar(Delimeter))
        dg.Rows.Add()

        For i = 0 To vals.Length - 1
            dg.Rows(dg.Rows.Count - 2).Item(i) = vals(i)
        Next
    End Sub

#Region "               Main Form Events"

    Private Sub frmLiquefaction_Activated(ByVal sender As Object, ByVal e As EventArgs)

    End Sub

    ''' <summary>
    ''' Viewer builds close without a prompt. A Cancel answer keeps the form open. A Yes answer
    ''' saves through mnuSaveAll_Click, with mnuSave as the sender. Any other answer lets the form
    ''' close without saving.
    ''' </summary>
    Private Sub frmLiquefaction_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles MyBase.FormClosing
        Dim answer As Int16

        If IsViewerVersion Then Exit Sub

        answer = MsgBox(MSG_SAVE_MODIFIED_PROJECT, MsgBoxStyle.AbortRetryIgnore Or MsgBoxStyle.OkCancel Or MsgBoxStyle.Question)
        If answer = vbCancel Then
            e.Cancel = True
        ElseIf answer = MsgBoxResult.Yes Then
            mnuSaveAll_Click(mnuSave)
        End If
    End Sub

#Region "                  Menu File: Most Recent Files List"

    Private Sub mnuFileHistoryItem_Click(ByVal sender As Object, ByVal e As EventArgs)

        ' The sender's Tag holds the item's position, set in FillHistoryMenuItems. It picks the
        ' path from the history list and is also passed as the second argument.
        mnuOpenAll_Click(CurrentProject.GetHistory(strProductName)(sender.Tag), sender.Tag)

    End Sub

    ''' <summary>
    ''' Rebuilds the submenu from scratch. i tracks the index of the last added item, so it stays -1
    ''' when there are no captions. Each item's Tag and tooltip come from the same index in the
    ''' history list, which keeps captions and paths matched.
    ''' </summary>
    Private Sub FillHistoryMenuItems()
        Dim i As Int16 = -1
        Dim s As String

        mnuFileHistory.DropDownItems.Clear()

        For Each s In CurrentProject.GetHistoryCaptions(strProductName)
            i += 1
            mnuFileHistory.DropDownItems.Add(s)
            mnuFileHistory.DropDownItems(i).Visible = True
            mnuFileHistory.DropDownItems(i).Tag = i
            mnuFileHistory.DropDownItems(i).ForeColor = System.Drawing.Color.Black
            mnuFileHistory.DropDownItems(i).ToolTipText = CurrentProject.GetHistory(strProductName)(i)
            AddHandler mnuFileHistory.DropDownItems(i).Click, AddressOf mnuFileHistoryItem_Click
        Next

        ' With no history, one disabled placeholder item is shown instead of an empty submenu.
        If i = -1 Then
            mnuFileHistory.DropDownItems.Add(_EMPTY_LIST)
            mnuFileHistory.DropDownItems(0).Visible = True
            mnuFileHistory.DropDownItems(0).Enabled = False
        End If

    End Sub

#End Region

    Private Sub frmLiquefaction_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load

        ' Stores the executable path in the per-user settings store under the FenneTix application
        ' key.
        SaveSetting("FenneTix", "StartingDirectory", "Dir", Application.ExecutablePath)
        gbLoadDefaults = True

        CurrentProject = New Project(False)

        LoadIniStrings()

        InitializeFormHomeGeo()
        FillCatalogoDropDowns()
        InitializeUnits(False)

        lnkNewVersion.Text = NEW_VERSION_IS_AVAILABLE & CurrentProject.LatestVersion & MSG_AT_FENNETIX_WEB_SITE
        lnkNewVersion.Visible = CurrentProject.NewerVersionAvailable

        SetProperties_ChartSPT()

        InitializeChartVSeries()

        SetupFormOnLoad()

        FillCatalogoDropDowns()

        FillHistoryMenuItems()
        Text = Text & _PROGRAM_TITLE & strProductName & " " & My.Application.Info.Version.ToString
        ' Suppresses chart rebuilds and repaints while grids, combos and charts are set up. It is
        ' cleared again before any project is loaded.
        pbStopUpdateSPTChart = True

        grpSPT.Visible = False
        grpBDT.Visible = False
        grpVs.Visible = False

        dgSoil.Rows(0).Height = 30
        dgFieldTest.Rows(0).Height = 30

        chSPT.ChartGroups(0).ChartData.SeriesList.Clear()

        ' These defaults are list positions, so they depend on the order of items in each combo
        ' box.
        cmbCB.SelectedIndex = 0
        cmbCS.SelectedIndex = 0
        cmbCn.SelectedIndex = 1
        cmbCr.SelectedIndex = 0
        cmbBDT_DepthCorrectionMethod.SelectedIndex = 1
        cmbBDT_Method.SelectedIndex = 2

        btnSmartSync.Visible = True
        mnuSmartSync.Visible = True

        If strProductName.Contains(VERSION_VIEWER) Then
            lblTrial.Text = TEXT_LIQ_VIEWER
            lblTrial.Image = My.Resources.ViewerIcon
            lblTrial.ImageScaling = ToolStripItemImageScaling.None
            lblTrial.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
            lblTrial.BackColor = Color.White
            lblTrial.ToolTipText = TOOLTIP_LIQ_VIEWER
        End If

        dgFieldTest.Row = 1
        tabMain.SelectedIndex = 0

        AddAnnoToChart(chKsigma)
        AddAnnoToChart(chRd)
        AddAnnoToChart(chVerticalStrain)

        AddAnnoToChart(chSPT)
        AddAnnoToChart(chPL)
        AddAnnoToChart(chDr)
        AddAnnoToChart(chSr)
        AddAnnoToChart(chSafetyFactor)
        AddAnnoToChart(chFieldTests)
        AddAnnoToChart(chGammaMax)
        AddAnnoToChart(chSigmaV)
        AddAnnoToChart(chLDI)
        AddAnnoToChart(chVD)
        AddAnnoToChart(chCRR)
        AddAnnoToChart(chDrySand)

        pbStopUpdateSPTChart = False

        ' Every argument ending in EXT_LIQ is loaded in turn. The first failed load exits Load
        ' entirely, which skips the defaults branch, the language menu and the window restore
        ' below.
        For Each ln As String In My.Application.CommandLineArgs
            If ln.EndsWith(EXT_LIQ) Then
                If Not thisLiquefactionAssessment.LoadFromFile(ln.Trim) Then
                    Exit Sub
                Else
                    PrjOpenSuccessfully(True)
                End If
            End If
        Next

        ' The defaults branch runs whenever gbLoadDefaults is still True at this point. It loads
        ' the defaults file from the startup folder.
        If gbLoadDefaults Then
            thisLiquefactionAssessment.LoadFromFile(Application.StartupPath & DEFAULTS_FILE_LIQ)
            PrjOpenSuccessfully(True)
            tabMain.SelectedIndex = 0
        Else
            ' Otherwise one default borehole at zero coordinates is added to both CurrentProject
            ' and the assessment's project info.
            CurrentProject.AddBorehole(DEFAULT_BH_NAME, 0, 0, 0, 0, -1)
            thisLiquefactionAssessment.UserProjectInfo.AddBorehole(DEFAULT_BH_NAME, 0, 0, 0, 0, -1)

            lblTrial.ForeColor = Color.DarkBlue

            If Not strProductName.Contains(VERSION_VIEWER) Then
                lblTrial.Text = LicenseStatus
            End If
        End If

        ' Falls back to cvbEnglish when no language has been stored.
        CurrentProgramLanguage = GetSetting(strProductName, "Settings", "Language", cvbEnglish)

        ' English is checked only when the stored language is English. Any other value checks Spanish.
        EnglishToolStripMenuItem.Checked = CurrentProgramLanguage = cvbEnglish
        SpanishToolStripMenuItem.Checked = Not EnglishToolStripMenuItem.Checked

        Me.WindowState = FormWindowState.Normal
        Me.BringToFront()
    End Sub

#End Region

#Region "                  Spreadsheet Events: Soil Stratigraphy, Field Test Results"

#Region " SPT Chart "

    ''' <summary>
    ''' Depth is plotted down the Y axis, starting at 0 and reversed so deeper points sit lower. The
    ''' X axis is placed on top. The Y title set here is replaced by UpdateChartSPT.
    ''' </summary>
    Private Sub SetProperties_ChartSPT()
        Try
            With chSPT
                .ChartArea.AxisX.GridMajor.Visible = True
                .ChartArea.AxisX.Compass = C1.Win.C1Chart.CompassEnum.North
                .ChartArea.AxisX.Thickness = 1

                .ChartArea.AxisY.Min = 0
                .ChartArea.AxisY.Thickness = 1
                .ChartArea.AxisY.Text = dgFieldTest.GetData(0, 0)
                .ChartArea.AxisY.Reversed = True
                .ChartArea.AxisY.GridMajor.Visible = True
                .BackColor = Color.Transparent
                .ChartArea.PlotArea.BackColor = Color.White
                .Legend.Compass = C1.Win.C1Chart.CompassEnum.South
                .UseAntiAliasedGraphics = True
                .Style.Border.BorderStyle = C1.Win.C1Chart.BorderStyleEnum.Empty
                .ChartArea.Style.Border.BorderStyle = C1.Win.C1Chart.BorderStyleEnum.Empty
                .ChartArea.Style.Border.Rounding.All = 0
                .ChartArea.Style.BackColor = Color.Transparent
            End With
        Catch myError As Exception
            MsgBox(myError.Message, MsgBoxStyle.OkOnly, MSG_ATTEMPTED_TO_CONFIGURE_GRAPHIC)
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the single series from dgFieldTest, with column 0 as depth on Y and column 1 as the
    ''' test value on X. Val parses the leading number, so a row "3.0", "15" plots at X=15, Y=3, and
    ''' a non-numeric value plots as 0.
    ''' </summary>
    Private Sub UpdateChartSPT()
        On Error Resume Next

        SetProperties_ChartSPT()

        With chSPT
            Dim i As Integer

            .ChartGroups(0).ChartData.SeriesList.Clear()

            ' The X-axis title follows the checked radio button, and Vs is used when neither SPT
            ' nor BPT is checked.
            If rbSPT.Checked Then
                .ChartArea.AxisX.Text = rbSPT.Text
            Else
                If rbBPT.Checked Then
                    .ChartArea.AxisX.Text = rbBPT.Text
                Else
                    .ChartArea.AxisX.Text = rbVs.Text
                End If
            End If

            .ChartGroups(0).ChartData.SeriesList.Clear()
            .ChartGroups(0).ChartData.SeriesList.AddNewSeries()
            .ChartArea.AxisY.Text = IIf(Units = UnitSystem.English, TEXT_DEPTH_IN_FT, TEXT_DEPTH_IN_M)

            With .ChartGroups(0).ChartData.SeriesList(0)
                .Label = dgFieldTest.Rows(0).Item(1).ToString.Trim
                .LineStyle.Color = Color.Green
                .SymbolStyle.Color = Color.DarkGreen
                .SymbolStyle.Shape = C1.Win.C1Chart.SymbolShapeEnum.Circle
            End With
            ' Stops CellChanged events raised during the rebuild from calling this method again.
            ' On Error Resume Next lets the reset at the end run even after an error.
            pbStopUpdateSPTChart = True

            ' Starts at 1 to skip the header row. Rows with an empty or blank depth cell add no
            ' point.
            For i = 1 To dgFieldTest.Rows.Count - 1

                If dgFieldTest.Rows(i).Item(0) IsNot Nothing Then
                    If dgFieldTest.Rows(i).Item(0).ToString.Trim <> "" Then
                        .ChartGroups(0).ChartData(0).Y.Add(Val(dgFieldTest.Rows(i).Item(0)))
                        .ChartGroups(0).ChartData(0).X.Add(Val(dgFieldTest.Rows(i).Item(1)))
                    End If
                End If
            Next
        End With
        pbStopUpdateSPTChart = False
    End Sub

    Private Sub dgFieldTest_CellChanged(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles dgFieldTest.CellChanged
        If Not pbStopUpdateSPTChart Then
            UpdateChartSPT()
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Only a No answer cancels. Otherwise every row except the header row is removed.
    ''' </summary>
    Private Sub DeleteAllRows(ByVal dg As C1.Win.C1FlexGrid.C1FlexGrid)
        Dim ans As MsgBoxResult = MsgBox(MSG_SURE_TO_DELETE_ALL_ROWS, MsgBoxStyle.Question Or MsgBoxStyle.YesNo)
        If ans = vbNo Then Exit Sub
        dg.Rows.Count = 1
    End Sub

    Private Sub cmdClearSoil_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnClear1.Click
        DeleteAllRows(dgSoil)
    End Sub

    Private Sub cmdClearBoreHoleDat_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnClear2.Click
        DeleteAllRows(dgFieldTest)
    End Sub
#End Region

End Class

End Namespace
