Imports System.IO
Imports System.Xml.XPath
Imports C1.Win.C1FlexGrid
Imports C1.Win.C1Chart
Imports Microsoft.Win32
Imports JaldetiaTools
Imports System.Management

Namespace FenneTix
Partial Public Class frmLiquefaction
    Inherits System.Windows.Forms.Form

#Region " Class variables "

    ' this flag is set to prevent the chart from updating
    Private mvarSuspendScreenUpdate As Boolean

    ' the current-working liquefaction assessment object
    Private thisLiquefactionAssessment As New Liquefaction

#End Region

#Region " Subs & functions supporting State: Project "

    ''' <summary>
    ''' Enter new project info
    ''' </summary>
    Private Sub mnuProjectInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuProjectInfo.Click, mnuJobInfo.Click, btnProjectInfo.Click
        Try
            If CurrentProject.EditProjectInfo(True, False, CurrentProgramLanguage = cvbEnglish, True, True) Then
                thisLiquefactionAssessment.UserProjectInfo = CurrentProject
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub


    ''' <summary>
    ''' Make sure to have saved info
    ''' Saving is an option
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <remarks></remarks>
    Private Sub mnuSaveAll_Click(ByVal sender As System.Object)
        Try
            Dim res As Boolean = True
            ' -----------------------------------------
            ' Make sure user info has been entered
            ' Otherwise, ask him to specify them
            ' -----------------------------------------
            If CurrentProject.JobTitle = "" Then
                ' If the user cancels this dialog, the save is abandoned below.
                res = CurrentProject.EditProjectInfo(True, False, True, False, True)
            End If

            If Not res Then Exit Sub
            ' ----------------------------------------------------------------------

            Me.Cursor = Cursors.WaitCursor
            ' Compute the results before saving
            If ComputeLS(False) Then
                thisLiquefactionAssessment.Boreholes = ReadGridData(dgSoil)
                thisLiquefactionAssessment.FieldTests = ReadGridData(dgFieldTest)
                thisLiquefactionAssessment.UserProjectInfo = CurrentProject

                ' Label text without the project extension is not taken as a file path.
                If lblFilename.Text.Contains(EXT_LIQ) Then
                    thisLiquefactionAssessment.ProjectFilename = lblFilename.Text
                End If

                ' Save As drops the stored path so the current one is not reused.
                If sender Is mnuSaveAs Then thisLiquefactionAssessment.ProjectFilename = ""

                ' On a failed save the previous name is restored from the label, so a cancelled
                ' Save As does not leave the filename blank.
                If Not thisLiquefactionAssessment.Save() Then
                    If lblFilename.Text <> "" Then
                        thisLiquefactionAssessment.ProjectFilename = lblFilename.Text
                    End If
                End If

                ' Display the current file name
                lblFilename.Text = thisLiquefactionAssessment.ProjectFilename
                lblFilename.ToolTipText = lblFilename.Text
            Else
                MsgBox(CPILiquefaction.ERRMSG_NOBOREHOLES_ENTERED & " You must save the project data. " &
                       "(You can export the data file to a Text file for distribution and review purposes.) " &
                       "Save has been cancelled. Make sure to re-try saving the data before exiting the program.",
                       MsgBoxStyle.Exclamation)
            End If

            ' Add to history
            CurrentProject.AddToHistory(strProductName, thisLiquefactionAssessment.ProjectFilename)
            ' Rebuild the list
            FillHistoryMenuItems()

            Me.Cursor = Cursors.Default

        Catch ex As Exception
            ' The wait cursor set above must be cleared on the error path too.
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try

    End Sub


    ''' <summary>
    ''' Create a unique string with all the grid's contents
    ''' </summary>
    ''' <param name="myGrid"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function ReadGridData(ByVal myGrid As C1FlexGrid) As String
        ' Any runtime error in this function resumes at the statement after the failing one. With
        ' no rows kept, myString is still Nothing when the final EndsWith runs, so the function
        ' returns Nothing.
        On Error GoTo Err_ReadGridData

        Dim myString As String
        Dim m As Integer, n As Integer

        ' LN
        For m = 1 To myGrid.Rows.Count - 2
            Dim cont As Boolean = False
            ' Length before this row is appended, so a rejected row can be cut back off without
            ' touching earlier rows.
            Dim rowStart As Integer = Len(myString)
            ' TR
            For n = 0 To myGrid.Cols.Count - 1
                If myGrid.Rows(m).Item(n) IsNot Nothing Then
                    ' One blank (whitespace-only) cell drops the whole row. A cell holding Nothing
                    ' is kept as an empty field instead.
                    If myGrid.GetData(m, n).ToString.Trim = "" Then
                        cont = True
                        Exit For
                    End If
                    myString &= myGrid.GetData(m, n).ToString.Trim & ASCII_FIELD_SEPARATOR
                Else
                    myString &= ASCII_FIELD_SEPARATOR
                End If
            Next
            If Not cont Then
                ' Each field appends its own separator, so the last one is trimmed before the row
                ' separator is added. Example: cells "1.5" and "18" give "1.5", separator, "18",
                ' then the row separator.
                If myString.EndsWith(ASCII_FIELD_SEPARATOR) Then myString = myString.Substring(0, myString.Length - 1)
                myString &= ASCII_ROW_SEPARATOR
            ElseIf myString IsNot Nothing Then
                ' Discards the partial fields already appended for the rejected row.
                myString = myString.Substring(0, rowStart)
            End If
        Next

        If myString.EndsWith(ASCII_ROW_SEPARATOR) Then myString = myString.Substring(0, myString.Length - 1)

        Return myString
Err_ReadGridData:
        Resume Next
    End Function

    ''' <summary>
    ''' Load the specified project file or the one 
    ''' selected via the File Dialog Box
    ''' </summary>
    ''' <param name="filename"></param>
    ''' <param name="fileHistoryIndex"></param>
    ''' <remarks></remarks>
    Private Sub mnuOpenAll_Click(Optional ByVal filename As String = "", Optional ByVal fileHistoryIndex As Short = -1)

        ' ------------------------
        ' Check if the file exists
        ' ------------------------
        If filename <> "" Then
            If Not File.Exists(filename) Then
                MsgBox(ERRMSG_CANT_OPEN_FILE & filename, MsgBoxStyle.Critical)
                ' fileHistoryIndex points at the history entry for this filename; -1 (no entry) removes none.
                If fileHistoryIndex >= 0 Then CurrentProject.RemoveFromHistory(strProductName, mnuFileHistory.DropDownItems(fileHistoryIndex).ToolTipText)
                ' Otherwise, rebuild the list (deleting the non-existent file from it)
                FillHistoryMenuItems()
                Exit Sub
            End If
        End If
        ' ------------------------

        ' If a project file was selected from the file 
        ' history we do not want to ask for a file
        ' and simply call LoadFromFile(filename), which will
        ' check that the file exists.
        If thisLiquefactionAssessment.LoadFromFile(filename) Then
            ' The UI is refreshed only when the load succeeds, so a failed or cancelled open
            ' leaves the current data on screen.
            RefreshUI()
        End If
    End Sub


    ''' <summary>
    ''' Refresh UI with Assessment data
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub RefreshUI(Optional ByVal computeLSwhenDone As Boolean = True)
        Try
            Me.Cursor = Cursors.WaitCursor
            ' Keeps the chart from redrawing while controls and grids are filled one by one. It is
            ' cleared again before ComputeLS and the profile repaint.
            mvarSuspendScreenUpdate = True

            With thisLiquefactionAssessment
                CurrentProject = .UserProjectInfo
                ' The calculation takes the seismic input of the project, as the seismic dialog hands it on.
                m_LiqParams.SeismicInfo = CurrentProject.SeismicInfo

                ' Which Corrections to apply
                chkCorrections.Checked = .Corrections.ApplyCorrections
                txtER.Text = .Corrections.ER
                ' Stored correction codes are 1-based and the combo indexes are 0-based, so Cn = 1
                ' selects the first entry.
                cmbCn.SelectedIndex = .Corrections.Cn - 1
                cmbCB.SelectedIndex = .Corrections.CB - 1
                cmbCS.SelectedIndex = .Corrections.CS - 1

                ' GWT
                txtGWT.Text = IIf(.SoilProfile.GWT.Level <= 0, "", .SoilProfile.GWT.Level)

                ' What data type are we using
                Select Case .DataType
                    Case LiquefactionDataType.SPT
                        rbSPT.Checked = True
                    Case LiquefactionDataType.CPT
                        rbBPT.Checked = True
                    Case LiquefactionDataType.VS
                        rbVs.Checked = True
                End Select

                ' BDT
                If .BDT.BDTMethod = Liquefaction.enuBDTMethod.NCEER Then
                    rbBDT_HarderSeed.Checked = True
                Else
                    rbBDT_Sy.Checked = True
                End If
                chkBDT_ApplyDepthCorrection.Checked = .BDT.ApplyDepthCorrection
                ' NCEER maps to the Harder & Seed entry (index 2, as rbSeed_CheckedChanged sets it) and
                ' every other method to its value minus 2, so a method value of 3 selects index 1.
                cmbBDT_Method.SelectedIndex = IIf(.BDT.BDTMethod = Liquefaction.enuBDTMethod.NCEER, 2, .BDT.BDTMethod - 2)
                cmbBDT_DepthCorrectionMethod.SelectedIndex = .BDT.DepthCorrectionMethod - 1

                ' Thin Layer Correction Method
                tlcMethod = .ThinLayerMethod
                ' A missing or non-positive method falls back to Boulanger2014.
                If tlcMethod <= 0 Then tlcMethod = Liquefaction.enuThinLayerMethod.Boulanger2014

                ' Reset CRR button
                thinLayerMethod = .CPTParameters.ThinLayerMethod
                ' CRR states are restored only after the data type radio buttons are set. The rbVs
                ' handler rewrites all ten CRR buttons whenever it fires, and would otherwise
                ' override the stored choices.
                btnCRR1.Checked = .CRRcurves.deterministicCurve_NCEER1997
                btnCRRtypeClicked(btnCRR1)

                btnCRR2.Checked = .CRRcurves.deterministicCurve_Youd2001
                btnCRRtypeClicked(btnCRR2)

                btnCRR3.Checked = .CRRcurves.deterministicCurve_Idriss2003
                btnCRRtypeClicked(btnCRR3)

                btnCRR4.Checked = .CRRcurves.deterministicCurve_Moss2006
                btnCRRtypeClicked(btnCRR4)

                btnCRR5.Checked = .CRRcurves.deterministicCurve_Kayen2010
                btnCRRtypeClicked(btnCRR5)

                btnCRR6.Checked = .CRRcurves.deterministicCurve_Cetin2004
                btnCRRtypeClicked(btnCRR6)

                btnCRR7.Checked = .CRRcurves.empiricalCurve_Seed1983
                btnCRRtypeClicked(btnCRR7)

                btnCRR8.Checked = .CRRcurves.empiricalCurve_Vs_1996
                btnCRRtypeClicked(btnCRR8)

                btnCRR9.Checked = .CRRcurves.probabilisticCurve_Moss2006
                btnCRRtypeClicked(btnCRR9)

                btnCRR10.Checked = .CRRcurves.probabilisticCurve_Boulanger2012
                btnCRRtypeClicked(btnCRR10)

                ' Unit Weight
                chkGI.Checked = .UnitWeight.DoInterpolation
                txtGIfrom.Text = .UnitWeight.GradeBgFrom
                txtGIto.Text = .UnitWeight.GradeBgTo

                ' Load the loading progress
                If thisLiquefactionAssessment.ProgressLoadData.IsProgressValid Then
                    lblLoading.Text = "File loaded: " & thisLiquefactionAssessment.ProgressLoadData.currentValue & _
                                  " of " & thisLiquefactionAssessment.ProgressLoadData.maxValue & ". Last entry: " _
                                  & thisLiquefactionAssessment.ProgressLoadData.lastProgressMsg
                Else
                    lblLoading.Text = "File loaded: 0 of 0. Last entry: (undefined)"
                End If

                ' Initialize grids
                dgSoil.Rows.Count = 1
                dgFieldTest.Rows.Count = 1

                ' Populate Soil properties grid
                Dim soilData() As String = .Boreholes.Split("|"c)
                For i As Integer = 0 To soilData.Length - 1
                    fillGridWithPastedData(dgSoil, soilData(i), ASCII_FIELD_SEPARATOR)
                Next

                ' Populate Field Data grid
                Dim fieldData() As String = .FieldTests.Split("|"c)
                For i As Integer = 0 To fieldData.Length - 1
                    fillGridWithPastedData(dgFieldTest, fieldData(i), ASCII_FIELD_SEPARATOR)
                Next

                ' Round all Vs values to 2 decimals
                Try
                    ' Any value that fails to round ends the loop, and the empty Catch leaves
                    ' later rows unrounded.
                    For i As Integer = 1 To dgFieldTest.Rows.Count - 1
                        If dgFieldTest.GetData(i, vsCOL_GRIDTEST_VS) IsNot Nothing Then
                            dgFieldTest.SetData(i, vsCOL_GRIDTEST_VS, Math.Round(dgFieldTest.GetData(i, vsCOL_GRIDTEST_VS), 2))
                        End If
                    Next
                Catch ex As Exception
                End Try
                CurrentProject = .UserProjectInfo
            End With

            mvarSuspendScreenUpdate = False

            ' Display the current file name
            lblFilename.Text = thisLiquefactionAssessment.ProjectFilename

            ' ResetBoard passes False because a fresh assessment has no field data to compute.
            If computeLSwhenDone Then ComputeLS(False)
            picSoil.Refresh()

            ' Add to history
            CurrentProject.AddToHistory(strProductName, lblFilename.Text)

            ' Rebuild the list
            FillHistoryMenuItems()

            Me.Cursor = Cursors.Default

        Catch ex As Exception
            Me.Cursor = Cursors.Default
            mvarSuspendScreenUpdate = False
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try

    End Sub

    ''' <summary>
    ''' Check or uncheck all CRR curves
    ''' </summary>
    ''' <param name="checked"></param>
    ''' <remarks></remarks>
    Private Sub InitializeCRRbuttons(Optional checked As Boolean = True)
        btnCRR1.Checked = checked : btnCRRtypeClicked(btnCRR1)
        btnCRR2.Checked = checked : btnCRRtypeClicked(btnCRR2)
        btnCRR3.Checked = checked : btnCRRtypeClicked(btnCRR3)
        btnCRR4.Checked = checked : btnCRRtypeClicked(btnCRR4)
        btnCRR5.Checked = checked : btnCRRtypeClicked(btnCRR5)
        btnCRR6.Checked = checked : btnCRRtypeClicked(btnCRR6)
        btnCRR7.Checked = checked : btnCRRtypeClicked(btnCRR7)
        btnCRR8.Checked = checked : btnCRRtypeClicked(btnCRR8)
        btnCRR9.Checked = checked : btnCRRtypeClicked(btnCRR9)
        btnCRR10.Checked = checked : btnCRRtypeClicked(btnCRR10)
    End Sub

    ''' <summary>
    ''' Delete all data and resets the board
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub ResetBoard()
        ' Only an explicit No keeps the current data.
        If MsgBox(CPILiquefaction.SURE_CAPTION, MsgBoxStyle.Question Or MsgBoxStyle.YesNo, Nothing) = MsgBoxResult.No Then Exit Sub

        Try
            ' Initialize a new Liquefaction assessment object
            thisLiquefactionAssessment = New Liquefaction
            ' A new assessment starts with one default borehole at zero coordinates.
            thisLiquefactionAssessment.UserProjectInfo.AddBorehole(DEFAULT_BH_NAME, 0, 0, 0, 0, -1)

            ' Display user data with default values
            RefreshUI(False)

            ' Adjust grid appearance in case there was a change the user interface
            GridAdjustments()

            ' Select ALL CRR button
            InitializeCRRbuttons(True)

            tabMain.SelectedIndex = 0
            ' Results stay disabled until a new computation is run.
            btnResults2.Enabled = False
            mnuResults.Enabled = False
            mnuAllGraphs.Enabled = False

            ' Set after RefreshUI, which wrote the new object's ProjectFilename into the label.
            lblFilename.Text = CPILiquefaction.DEFAULT_PROJECT_FILENAME

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try

    End Sub

#End Region

#Region " Subs & functions supporting State: Field properties"

    ''' <summary>
    ''' Load the SPT N-value demo file
    ''' </summary>
    Private Sub rbSPT_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbSPT.CheckedChanged
        ' CheckedChanged fires for the button being cleared as well, and only the newly checked
        ' one acts.
        If Not rbSPT.Checked Then Exit Sub

        ' Change column headers
        dgFieldTest.Rows(0).Item(vsCOL_GRIDTEST_SPT) = vsFIELDS_COL_HEADERS(1)

        ' if a demo file is available, load it.
        If DownloadDemoFile Then
            ' Screen updates are held while the demo rows are loaded, then the profile is
            ' repainted once.
            mvarSuspendScreenUpdate = True  ' stop the screen updates
            ' Check for demo file
            If File.Exists(Application.StartupPath & "\" & DEFAULT_SPT_DEMOFILE) Then
                ImportTableAsCSV(dgFieldTest, Application.StartupPath & "\" & DEFAULT_SPT_DEMOFILE)
            End If
            mvarSuspendScreenUpdate = False
            picSoil.Refresh()
            MsgBox("The demo field data for the CRR calculations have been downloaded.", MsgBoxStyle.Information)
        End If
    End Sub

    ''' <summary>
    ''' Load the BPT: tip resistance demo file
    ''' </summary>
    Private Sub rbBPT_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbBPT.CheckedChanged
        If Not rbBPT.Checked Then Exit Sub

        ' Change column header
        dgFieldTest.Rows(0).Item(vsCOL_GRIDTEST_SPT) = vsFIELDS_COL_HEADERS(4)
        grpBDT.Location = grpSPT.Location

        ' if a demo file is available, load it.
        If DownloadDemoFile Then
            mvarSuspendScreenUpdate = True  ' stop the screen updates
            ' Check for demo file
            If File.Exists(Application.StartupPath & "\" & DEFAULT_SPT_DEMOFILE) Then
                ImportTableAsCSV(dgFieldTest, Application.StartupPath & "\" & DEFAULT_SPT_DEMOFILE)
            End If
            mvarSuspendScreenUpdate = False
            picSoil.Refresh()
            MsgBox("The demo field data for the CRR calculations have been downloaded.", MsgBoxStyle.Information)
        End If
    End Sub

    ''' <summary>
    ''' Load the Vs demo file
    ''' </summary>
    Private Sub rbVs_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbVs.CheckedChanged
        Try
            If rbVs.Checked Then

                ' Change column header
                dgFieldTest.Rows(0).Item(vsCOL_GRIDTEST_SPT) = vsFIELDS_COL_HEADERS(7) & " [m/s]"

                ' Shear-wave data uses only the Vs empirical curve (btnCRR8), and the toolbar is
                ' disabled so no other curve can be picked.
                btnCRR1.Checked = False
                btnCRR2.Checked = False
                btnCRR3.Checked = False
                btnCRR4.Checked = False
                btnCRR5.Checked = False
                btnCRR6.Checked = False
                btnCRR7.Checked = False
                btnCRR8.Checked = True
                btnCRR9.Checked = False
                btnCRR10.Checked = False

                ' Select only Empirical CRR
                tlbCRR.Enabled = False

            Else
                ' Select ALL CRR button
                btnCRR1.Checked = True
                btnCRR2.Checked = True
                btnCRR3.Checked = True
                btnCRR4.Checked = True
                btnCRR5.Checked = True
                btnCRR6.Checked = True
                btnCRR7.Checked = True
                btnCRR8.Checked = True
                btnCRR9.Checked = True
                btnCRR10.Checked = True

                tlbCRR.Enabled = True

                Exit Sub
            End If

            grpVs.Location = grpSPT.Location

            ' if a demo file is available, load it.
            If DownloadDemoFile Then
                mvarSuspendScreenUpdate = True  ' stop the screen updates
                ' Check for demo file
                If File.Exists(Application.StartupPath & "\" & DEFAULT_VS_DEMOFILE) Then
                    ImportTableAsCSV(dgFieldTest, Application.StartupPath & "\" & DEFAULT_VS_DEMOFILE)
                End If
                mvarSuspendScreenUpdate = False
                picSoil.Refresh()
                MsgBox("The demo field data for the CRR calculations have been downloaded.", MsgBoxStyle.Information)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub

#End Region

#Region " Subs & functions supporting State: soil layer profile "

    ''' <summary>
    ''' Shows the borehole in the designated picSoil control
    ''' </summary>
    Private Sub picSoil_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles picSoil.Paint
        DrawSoilProfile(e.Graphics)
    End Sub

    ''' <summary>
    ''' Return the conversion factor of the specified unit
    ''' </summary>
    ''' <param name="strValue"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function MetersPerUnit(ByVal strValue As String) As Single
        ' Matching is done on the lower-cased text, so the unit constants must be lower case to
        ' match.
        Select Case strValue.ToLower
            Case INCH_SING_UNIT : Return 0.0254F
            Case INCH_PLUR_UNIT : Return 0.0254F
            Case METER_UNIT : Return 1.0F
            Case CENTIMETER_UNIT : Return 0.01F
        End Select

        ' An unrecognised unit gets the same factor as meters.
        Return 1.0F
    End Function

#End Region

End Class

End Namespace
