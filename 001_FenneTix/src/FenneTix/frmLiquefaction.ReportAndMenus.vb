' Builds the liquefaction report and handles the form's menu, toolbar, link and help commands. The
' print handler validates input, forces a recalculation, and fills two temporary grids with the
' assumptions and the CRR method choices. It then passes those grids, the form's own grids and a
' rendered image of each chart to a preview form, in a fixed order. The other handlers switch
' tabs, open help or reference files, show the about box, check for updates, or refresh the SPT
' corrections when their inputs change.
Imports C1.Win.C1Chart
Imports System.ComponentModel

Namespace FenneTix
Partial Public Class frmLiquefaction
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The preview form and the two temporary grids are disposed on both paths: after a validation
    ''' failure, and after the modal preview closes. The form-owned grids dgCRR, dgSoil and
    ''' dgFieldTest are handed over but not disposed here.
    ''' </summary>
    Private Sub PrintReport_Click(ByVal d As Object, ByVal e As System.EventArgs) Handles btnPrint.Click, ReportToolStripMenuItem.Click
        With New frmPreview()
            Dim assume As New C1.Win.C1FlexGrid.C1FlexGrid, methodTable As New C1.Win.C1FlexGrid.C1FlexGrid
            If Not ValidateInput() Then .Dispose() : assume.Dispose() : methodTable.Dispose() : Exit Sub
            ' The tab is selected and the calculation rerun before any chart is captured, so the
            ' images and tables reflect the current input.
            tabMain.SelectedIndex = 3 : CalculateLiquefaction(False)
            ' IIf evaluates both resource lookups and returns Object; the chosen one is the
            ' length-unit label used in later rows.
            Dim L As String = IIf(Units = UnitSystem.Metric, r.GetString(14154), r.GetString(14160))
            With assume
                .Rows.Count = 0 : .Cols.Count = 0 : .Rows.Add(14) : .Cols.Add(2)
                .Rows(0).Item(0) = r.GetString(19236) : .Rows(0).Item(1) = r.GetString(19272)
                ' Picks the text of the checked test-type radio button, with Vs as the fallback
                ' when neither SPT nor BPT is checked.
                .Rows(1).Item(0) = r.GetString(19290) : .Rows(1).Item(1) = IIf(rbSPT.Checked, rbSPT.Text, IIf(rbBPT.Checked, rbBPT.Text, rbVs.Text))
                If rbSPT.Checked Then
                    .Rows(2).Item(0) = r.GetString(19328) : .Rows(2).Item(1) = chkCorrections.Checked
                Else
                    ' For non-SPT tests the row shows either the first option's text or a sentence
                    ' built from the second option and the selected method.
                    .Rows(2).Item(0) = r.GetString(19390) : .Rows(2).Item(1) = IIf(rbBDT_HarderSeed.Checked, rbBDT_HarderSeed.Text, rbBDT_Sy.Text & r.GetString(19440) & cmbBDT_Method.Text & r.GetString(19464))
                End If
                .Rows(4).Item(0) = r.GetString(19474) & L & r.GetString(19516) : .Rows(4).Item(1) = txtGWT.Text
                .Rows(5).Item(0) = r.GetString(19526) : .Rows(5).Item(1) = CurrentProject.SeismicInfo.M
                .Rows(6).Item(0) = r.GetString(19578) : .Rows(6).Item(1) = GroundAcceleration()
                .Rows(7).Item(0) = r.GetString(19646) : .Rows(7).Item(1) = r.GetString(19702)
                .Rows(8).Item(0) = r.GetString(19762) : .Rows(8).Item(1) = AmaxFactor
                .Rows(9).Item(0) = r.GetString(19824) : .Rows(9).Item(1) = Rd()
                ' A gently sloped site reports its slope; otherwise the H/L ratio is shown, e.g. H
                ' = 2 and L = 10 gives 0.2.
                .Rows(10).Item(0) = r.GetString(19896) : .Rows(10).Item(1) = IIf(CurrentProject.SeismicInfo.IsGentlySloped, r.GetString(19934) & CurrentProject.SeismicInfo.Slope & r.GetString(19970), r.GetString(19978) & CurrentProject.SeismicInfo.H / CurrentProject.SeismicInfo.L)
                .Rows(11).Item(0) = r.GetString(20014) : .Rows(11).Item(1) = IIf(chkGI.Checked, r.GetString(20074) & txtGIfrom.Text & r.GetString(18360) & L & r.GetString(20088) & txtGIto.Text & r.GetString(18360) & L, r.GetString(20100))
                .Rows(12).Item(0) = r.GetString(20112) : .Rows(12).Item(1) = CurrentProject.SeismicInfo.PGA
            End With
            With methodTable
                .Rows.Count = 0 : .Cols.Count = 0 : .Rows.Add(11) : .Cols.Add(2)
                .Rows(0).Item(0) = r.GetString(20184) : .Rows(0).Item(1) = r.GetString(20210)
                ' Row 0 is the header, so toolbar item i goes to row i + 1; with 11 rows this fits
                ' at most ten items, and each must be a ToolStripButton for the cast.
                For i As Integer = 0 To tlbCRR.Items.Count - 1
                    .Rows(i + 1).Item(0) = tlbCRR.Items(i).Text : .Rows(i + 1).Item(1) = CType(tlbCRR.Items(i), ToolStripButton).Checked
                Next
            End With

            .Tables.Add(dgCRR)
            .Images.Add(GenerateImage(chFieldTests))
            .Images.Add(GenerateImage(chSigmaV))
            If rbVs.Checked Then
                ' Nothing keeps this image slot in place when a Vs test has no chart here, so
                ' later images keep their positions in the list.
                .Images.Add(Nothing)
            Else
                .Images.Add(GenerateImage(chDr))
            End If
            .Images.Add(GenerateImage(chRd))
            .Images.Add(GenerateImage(chKsigma))
            .Images.Add(GenerateImage(chCRR))
            .Images.Add(GenerateImage(chSafetyFactor))
            .Images.Add(GenerateImage(chPL))
            If rbVs.Checked Then
                .Images.Add(Nothing)
            Else
                .Images.Add(GenerateImage(chGammaMax))
            End If
            If rbVs.Checked Then
                .Images.Add(Nothing)
            Else
                .Images.Add(GenerateImage(chLDI))
            End If
            .Images.Add(GenerateImage(chSr))
            .Images.Add(GenerateImage(chVD))
            .Assumptions.Add(assume)
            .Assumptions.Add(methodTable)
            .Assumptions.Add(dgSoil)
            .Assumptions.Add(dgFieldTest)
            CalculateLiquefaction(False)
            .prev1.Show()
            .ShowDialog()
            ' Runs only after the modal dialog returns.
            .Dispose() : assume.Dispose() : methodTable.Dispose()
        End With

    End Sub

    Private Function GenerateImage(ByVal chart As C1Chart) As Image
        ' The CRR chart's legend is moved south before rendering and is not moved back afterwards.
        If chart Is chCRR Then chart.Legend.Compass = CompassEnum.South
        Return CurrentProject.GenerateImageFromChart(chart, 2, True)
    End Function

    ''' <summary>
    ''' The chart arrives as Object, so every member access is late-bound. Its tag, legend
    ''' visibility, size and location are saved first and restored in Finally, together with a
    ''' transparent background and visibility, whether or not showing the chart throws.
    ''' </summary>
    Private Sub ShowChartWindow(ByVal d As Object)

        Dim leg As Boolean, chartLocation As New Point, chartSize As New Size
        With New JaldetiaTools.Project(False)
            Dim savedTag As Object

            Try
                savedTag = d.Tag
                leg = d.Legend.Visible
                chartLocation = d.Location
                chartSize = d.Size

                d.Style.BackColor = Color.White
                d.Legend.Visible = True
                ' The second argument is False only for the chSr chart.
                .ShowChart(d, d IsNot chSr)

            Catch ex As Exception
                MsgBox(ex.Message)
            Finally
                d.Style.BackColor = Color.Transparent
                d.Legend.Visible = leg
                d.Tag = savedTag
                d.Visible = True
                d.Size = chartSize
                d.Location = chartLocation
            End Try

        End With
    End Sub

    Private Sub LicenseAgreement_Click(ByVal d As Object, ByVal e As System.EventArgs) Handles LicenseAgreementToolStripMenuItem.Click
        ' On Error Resume Next silently discards any failure to open the file.
        On Error Resume Next : OpenFile(Me, r.GetString(20370))
    End Sub

    Private Sub txtER_TextChanged(ByVal d As Object, ByVal e As System.EventArgs) Handles txtER.TextChanged
        UpdateCorrections()
    End Sub

    Private Sub CorrectionCombo_SelectedIndexChanged(ByVal d As Object, ByVal e As System.EventArgs) Handles cmbCB.SelectedIndexChanged, cmbCS.SelectedIndexChanged, cmbCn.SelectedIndexChanged
        UpdateCorrections()
    End Sub

    Private Sub chkCorrections_CheckedChanged(ByVal d As Object, ByVal e As System.EventArgs) Handles chkCorrections.CheckedChanged
        On Error Resume Next
        ' cmbCn is left enabled; its selection is set directly below instead.
        txtER.Enabled = chkCorrections.Checked : cmbCB.Enabled = chkCorrections.Checked : cmbCS.Enabled = chkCorrections.Checked : cmbCr.Enabled = chkCorrections.Checked
        ' Changing SelectedIndex also raises CorrectionCombo_SelectedIndexChanged, so corrections can
        ' be recalculated twice.
        If chkCorrections.Checked Then cmbCn.SelectedIndex = 1 Else cmbCn.SelectedIndex = cmbCn.Items.Count - 1
        UpdateCorrections()
    End Sub

    Private Sub mnuInput1_Click(ByVal d As Object, ByVal e As System.EventArgs) Handles mnuInput1.Click
        On Error Resume Next
        tabMain.SelectedIndex = 0

    End Sub

    ''' <summary>
    ''' The tabular link and menu both open the output tab at sub-tab 3.
    ''' </summary>
    Private Sub mnuOutput1_Click(ByVal d As Object, ByVal e As System.EventArgs) Handles mnuOutput1.Click, lnkTabular.LinkClicked
        On Error Resume Next
        tabMain.SelectedIndex = 1 : tabOutputs.SelectedIndex = 3
    End Sub

    ''' <summary>
    ''' Several menu, link and button events share this handler, which opens the output tab at
    ''' sub-tab 0.
    ''' </summary>
    Private Sub mnuOutput2_Click(ByVal d As Object, ByVal e As System.EventArgs) Handles mnuOutput2.Click, lnkResults1.LinkClicked, ChartsToolStripMenuItem.Click, btnResults2.ButtonClick
        On Error Resume Next
        tabMain.SelectedIndex = 1 : tabOutputs.SelectedIndex = 0
    End Sub

    Private Sub References_Click(ByVal d As Object, ByVal e As System.EventArgs) Handles ReferencesToolStripMenuItem.Click
        On Error Resume Next
        ' The command line is the application's startup folder placed between two resource
        ' strings, run with focus.
        Shell(r.GetString(20378) & Application.StartupPath & r.GetString(20410), AppWinStyle.NormalFocus)
    End Sub

    Private Sub About_Click(ByVal d As Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        With New JaldetiaTools.Project(False)
            With .About
                .HideTrialLinks = True : .CompanyName = r.GetString(20444) : .CopyRight = My.Application.Info.Copyright : .ProductName = r.GetString(18740) : .Version = My.Application.Info.Version.ToString
            End With
            .ShowAbout(.About.ProductName, .About.Version, My.Application.Info.Copyright)
        End With
    End Sub

    Private Sub frmLiquefaction_HelpButtonClicked(ByVal d As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.HelpButtonClicked
        ' The help topic depends on the tab: one file for the input tab (index 0), another for
        ' every other tab.
        If tabMain.SelectedIndex = 0 Then
            OpenFile(Me, r.GetString(20494))
        Else
            OpenFile(Me, r.GetString(20502))
        End If
    End Sub

    Private Sub CheckForUpdates_Click(ByVal d As Object, ByVal e As System.EventArgs) Handles CheckForUpdatesToolStripMenuItem.Click
        On Error Resume Next

        ' A non-positive count of subscription days left shows a message and navigates to a
        ' resource address instead of checking for updates. Any error in either path is ignored.
        If CurrentProject.Subscription_DatesLeft <= 0 Then
            MsgBox(r.GetString(20510), MsgBoxStyle.Information) : JaldetiaTools.Project.Navigate2(r.GetString(20642))
        Else
            CurrentProject.CheckForUpdates(PRODUCT_ID, My.Application.Info.Version.ToString)
        End If
    End Sub

    Private Sub Exit_Click(ByVal d As Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Close()
    End Sub
End Class
End Namespace
