' Handles the dialog, help and navigation events of the liquefaction window. Two handlers borrow
' controls that belong to this form, the correction grid and the ground-improvement group box, by
' placing them in a temporary modal form, then hiding them and taking them back when it closes.
' Seismic settings are edited through CurrentProject and copied into m_LiqParams. The custom CSR
' string is then parsed into the user CSR list, and the user is offered a recalculation. Most of
' the remaining handlers only open local help pages with OpenFile or navigate with
' NovoTools.Project.Navigate2.
Imports C1.Win.C1FlexGrid
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing

Namespace FenneTix
Partial Public Class frmLiquefaction
    Inherits System.Windows.Forms.Form

    Dim LiqSSProv As New clsLiqCalculationParameters

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' InitializeUnits runs after LoadAppVARS, so it works from the application variables that were
    ''' just reloaded after the options were shown.
    ''' </summary>
    Private Sub btnAddSettings_Click(ByVal d As System.Object, ByVal e As System.EventArgs) Handles btnAddSettings.Click
        ShowOptions(True)
        AppAndProjectVARS.LoadAppVARS()
        Call InitializeUnits(False)
    End Sub


    ''' <summary>
    ''' Shows grCorrectionDetails in a temporary modal window. Adding the grid to that window moves
    ''' it off its current parent, because a WinForms control has only one parent at a time.
    ''' </summary>
    Private Sub ShowCorrectionDetails()
        Try
            Dim grDetails As New System.Windows.Forms.Form
            grDetails.Controls.Add(grCorrectionDetails)
            grDetails.StartPosition = System.Windows.Forms.FormStartPosition.Manual
            grDetails.Location = New System.Drawing.Point(20, 20)

            grDetails.Text = "Correction Factor Details"
            grDetails.Width = grCorrectionDetails.Width
            ' The height is derived from the grid's width, for example a 400-pixel-wide grid gives
            ' a 600-pixel-tall dialog.
            grDetails.Height = CInt(1.5 * grDetails.Width)
            grDetails.MaximizeBox = False
            grDetails.MinimizeBox = False

            grCorrectionDetails.Visible = True
            ' Fill docking makes the grid stretch with the dialog when the user resizes it.
            grCorrectionDetails.Dock = System.Windows.Forms.DockStyle.Fill
            grDetails.ShowDialog()

            ' ShowDialog blocks until the user closes the window, so this cleanup runs only after
            ' the details have been viewed.
            grCorrectionDetails.Visible = False
            ' The grid is taken off the dialog first, so disposing the dialog leaves it alive.
            grDetails.Controls.Remove(grCorrectionDetails) : grDetails.Dispose()

        Catch ex As Exception
            ' If building or showing the dialog fails, the grid is hidden again and the error text
            ' is shown.
            grCorrectionDetails.Visible = False
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub

    Private Sub lnkCorrectionDetails_LinkClicked(ByVal d As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkCorrectionDetails.LinkClicked, lnkJaldetiaSPT.LinkClicked
        ShowCorrectionDetails()
    End Sub

    Private Sub Liquefaction_Details_Click(ByVal d As System.Object, ByVal e As System.EventArgs) Handles mnuSPTcorrections.Click
        ShowCorrectionDetails()
    End Sub

    Private Sub Label2_Click(ByVal d As System.Object, ByVal e As System.EventArgs) Handles Label2.Click
        ' Any error raised while opening the notes page is silently ignored.
        On Error Resume Next

        Call OpenFile(Me, "hidden/LiquefactionNotes.htm")
    End Sub

    Private Sub AutoSliceUpgradeLink_Clicked(ByVal d As System.Object, ByVal e As System.EventArgs) Handles lnkNewVersion.Click
        ' The check ignores case because the product name is lowercased first. A name containing
        ' "example" goes to the start page without any subscription check.
        If strProductName.ToLower.Contains("example") Then
            NovoTools.Project.Navigate2("home/startpage.htm")
        Else
            ' A remaining-days count of zero or below counts as expired. The user is told so and
            ' sent to the product version page instead of the tutorial.
            If CurrentProject.Subscription_DatesLeft <= 0 Then
                MsgBox("Your product version has expired. Please update your security code using the Project Properties page, or contact Dallatix.", MsgBoxStyle.Information)
                NovoTools.Project.Navigate2("home/ProductVersion.htm")
            Else
                NovoTools.Project.Navigate2("liquefaction/7tutorial/extending_liquefaction_analyses_from_soil_to_rock_using_autoslice.html")
            End If
        End If
    End Sub

    Private Sub btnNew_Click(ByVal d As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click, btnStart.Click
        Call ResetBoard()
    End Sub

    Private Sub mnuNew_Click(ByVal d As System.Object, ByVal e As System.EventArgs) Handles mnuNew.Click
        Call ResetBoard()
    End Sub

    Private Sub btnCorrections_Click(ByVal d As System.Object, ByVal e As System.EventArgs) Handles btnCorrections.Click
        Call DetailsClick(Nothing, Nothing)
    End Sub

    Private Sub mnuCorrections_Click(ByVal d As System.Object, ByVal e As System.EventArgs) Handles mnuCorrections.Click
        Call DetailsClick(Nothing, Nothing)
    End Sub

    Private Sub Label8_Click(ByVal d As System.Object, ByVal e As System.EventArgs) Handles Label8.Click

        On Error Resume Next
        Call OpenFile(Me, "liquefaction/3analysis/configure_a_liquefaction_analysis.html")
    End Sub

    Private Sub cmbBDT_Method_SelectedIndexChanged(ByVal d As System.Object, ByVal e As System.EventArgs) Handles cmbBDT_Method.SelectedIndexChanged

        ' Method indexes 0 and 1 show the Rs note, and index 2 or higher hides it.
        If cmbBDT_Method.SelectedIndex < 2 Then
            lblRsNote.Visible = True
        Else
            lblRsNote.Visible = False
        End If

    End Sub

    Private Sub rbSeed_CheckedChanged(ByVal d As System.Object, ByVal e As System.EventArgs) Handles rbBDT_HarderSeed.CheckedChanged

        ' Setting SelectedIndex also raises the combo's SelectedIndexChanged handler, so index 2
        ' hides the Rs note and index 0 shows it. Errors, such as an index the combo lacks, are
        ' ignored.
        On Error Resume Next
        If rbBDT_HarderSeed.Checked Then
            cmbBDT_Method.SelectedIndex = 2
        Else
            cmbBDT_Method.SelectedIndex = 0
        End If
    End Sub

    Private Sub mnuLanguageEnglish_Click(ByVal d As System.Object, ByVal e As System.EventArgs) Handles EnglishToolStripMenuItem.Click
        CurrentProgramLanguage = "English"
        ' The language is saved with SaveSetting under the product name, so it persists between
        ' sessions. Help is then reopened with an empty path.
        SaveSetting(strProductName, "Settings", "Language", CurrentProgramLanguage)
        EnglishToolStripMenuItem.Checked = True
        SpanishToolStripMenuItem.Checked = False

        OpenFile(Me, "")
    End Sub

    Private Sub mnuLanguageSpanish_Click(ByVal d As System.Object, ByVal e As System.EventArgs) Handles SpanishToolStripMenuItem.Click
        CurrentProgramLanguage = "Spanish"
        SaveSetting(strProductName, "Settings", "Language", CurrentProgramLanguage)
        EnglishToolStripMenuItem.Checked = False
        SpanishToolStripMenuItem.Checked = True

        OpenFile(Me, "")
    End Sub

    Private Sub mnuGettingStarted_Click(ByVal d As System.Object, ByVal e As System.EventArgs) Handles mnuGettingStarted.Click, UserManualToolStripMenuItem.Click
        Call OpenFile(Me, "")
    End Sub

    ''' <summary>
    ''' Shared by the seismic editor and the ground-improvement dialog. CalculateLiquefaction(True)
    ''' runs only if the user answers Yes.
    ''' </summary>
    Private Sub AskRecalculate()
        ' now recalculate
        If MsgBox("Liquefaction parameters have been modified. Recalculate Factor of Safety?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = vbYes Then
            Call CalculateLiquefaction(True)
        End If
    End Sub

    Private Sub ShowSeismicInfo()
        Try

            With CurrentProject

                ' The editor is seeded with this form's own custom CSR, not the project's. An
                ' empty value stays empty.
                Dim customCSR As String = ""
                If m_LiqParams.SeismicInfo.Custom_CSR = "" Then
                Else
                    customCSR = m_LiqParams.SeismicInfo.Custom_CSR
                End If

                ' If EditSeismicInfo returns False, the method exits before m_LiqParams is touched
                ' and before recalculation is offered.
                If Not CurrentProject.EditSeismicInfo(.SeismicInfo.IsGentlySloped, .SeismicInfo.Slope, .SeismicInfo.H, .SeismicInfo.L, .SeismicInfo.M, .SeismicInfo.PGA, _
                                          .SeismicInfo.IgnoreBelow2H, .SeismicInfo.IgnoreBelowDepth_Lateral, .SeismicInfo.IgnoreBelowDepth_Settlement, _
                                          .SeismicInfo.Lateral_IgnoreDepth, .SeismicInfo.Settlement_IgnoreDepth, customCSR, _
                                          .SeismicInfo.Custom_PGA, .SeismicInfo.UseConstantPGA, .SeismicInfo.UseSimplifiedCSR, _
                                          .SeismicInfo.DistanceToFault, .SeismicInfo.ResidualPhi, .SeismicInfo.IgnoreFoS, .SeismicInfo.IgnoreFoS_Limit, _
                                          Units = UnitSystem.Metric) Then Exit Sub

                ' m_LiqParams keeps the edited settings for this form after the dialog closes.
                m_LiqParams.SeismicInfo = CurrentProject.SeismicInfo
                ' The list is cleared first so it is rebuilt from the string alone and entries
                ' from earlier edits do not pile up.
                m_LiqParams.UserCSRList.Clear()

                ' The string holds pairs separated by "|", each pair being two comma-separated
                ' numbers. For example "1,0.2|3,0.25" becomes the two entries (1, 0.2) and (3,
                ' 0.25).
                Dim csrPairs As String = .SeismicInfo.Custom_CSR

                For i As Int16 = 0 To csrPairs.Split("|").Length - 1 Step +1
                    ' In VB, comparing a string to Nothing treats Nothing as empty, so empty
                    ' segments are skipped. These come from a trailing "|" or an empty string, and
                    ' an empty string leaves the list empty.
                    If Not csrPairs.Split("|")(i) = Nothing Then
                        ' CSng uses the current culture. A segment that is not a valid number, or
                        ' that lacks a comma, throws, and the error is reported by the Catch
                        ' below.
                        m_LiqParams.UserCSRList.Add(New clsLiqCalculationParameters.stUserCSR(CSng(csrPairs.Split("|")(i).Split(",")(0)), CSng(csrPairs.Split("|")(i).Split(",")(1))))

                    End If
                Next i

                Call AskRecalculate()


            End With

        Catch ex As Exception
            ' Any exception leaves UserCSRList partly filled, with only the pairs parsed before
            ' the failing segment.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "FenneTix")
        End Try
     End Sub

    Private Sub btnGroundImprovement_Click(ByVal d As System.Object, ByVal e As System.EventArgs) Handles mnuGroundImprovement.Click, btnGroundImprovement.Click, lnkGroundImprovement.LinkClicked, GroundImprovementToolStripMenuItem.Click

        Try
            ' Set up the form
            Dim grpForm As New System.Windows.Forms.Form()

            grpForm.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
            ' The group box is made 20 pixels narrower and 40 shorter than the form (355 by 170)
            ' so it fits inside the border and title bar.
            grpForm.Size = New Size(375, 210)

            grpGroundImprovement.Location = New Point(5, 5)
            grpGroundImprovement.Size = grpForm.Size - New Size(20, 40)

            grpGroundImprovement.Visible = True

            ' Add the Groupbox to the form 
            grpForm.Controls.Add(grpGroundImprovement)

            grpForm.ShowDialog()

            grpGroundImprovement.Visible = False
            grpForm.Controls.Remove(grpGroundImprovement) : grpForm.Dispose()

            ' Recalculation is offered every time the dialog closes, whether or not anything was
            ' changed.
            Call AskRecalculate()

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try


    End Sub

    Private Sub mnuHelpHomePage_Click(ByVal d As System.Object, ByVal e As System.EventArgs) Handles SsToolStripMenuItem.Click
        ' An empty path navigates to the help root.
        Call NovoTools.Project.Navigate2("")
    End Sub

    Private Sub mnuHelpTutorials_Click(ByVal d As System.Object, ByVal e As System.EventArgs) Handles ProgramHomePageToolStripMenuItem.Click
        Call NovoTools.Project.Navigate2("liquefaction/")
    End Sub

    Private Sub mnuHelpManuals_Click(ByVal d As System.Object, ByVal e As System.EventArgs) Handles TutorialVideosToolStripMenuItem.Click
        Call NovoTools.Project.Navigate2("liquefaction/8verification/")
    End Sub

    Private Sub mnuHelpWhatsNew_Click(ByVal d As System.Object, ByVal e As System.EventArgs) Handles SupportContactToolStripMenuItem.Click
        Call NovoTools.Project.Navigate2("liquefaction/what_s_new_in_fennetix.html")
    End Sub

    Private Sub mnuHelpAbout_Click(ByVal d As System.Object, ByVal e As System.EventArgs) Handles GiveUsFeedbackToolStripMenuItem.Click
        ' The message is fixed text and does not depend on the current project apart from the
        ' product name.
        MsgBox("Problem Name: " + strProductName + vbCrLf + _
               "Used Data Directory to determine Dates Left." + vbCrLf + _
               "SEED1: Soils with F.C between 5 and 20% used modified lower soil bound for estimation of corrected blowcounts." + vbCrLf + _
               "SEED2: No F.C correction based on Cetin 2003 was used for estimated corrected blowcounts." + vbCrLf + _
               "Strain Energy Deformation Potential was calculated for this project.", MsgBoxStyle.Information)
    End Sub

    Private Sub mnuHelpMainWebsite_Click(ByVal d As System.Object, ByVal e As System.EventArgs) Handles WindowsToolStripMenuItem.Click
        ' Navigation errors are ignored. This handler and the next navigate to the same address.
        On Error Resume Next

        Call NovoTools.Project.Navigate2("http://www.dallatix.com/products/8/fennetix")
    End Sub

    Private Sub mnuHelpWebsite_Click(ByVal d As System.Object, ByVal e As System.EventArgs) Handles WebToolStripMenuItem.Click
        On Error Resume Next

        Call NovoTools.Project.Navigate2("http://www.dallatix.com/products/8/fennetix")
    End Sub

    Private Sub mnuHelpTechSupport_Click(ByVal d As System.Object, ByVal e As System.EventArgs) Handles AppleToolStripMenuItem.Click
        On Error Resume Next

        NovoTools.Project.Navigate2("http://www.dallatix.com/")
    End Sub

    ''' <summary>
    ''' Three controls share one entry point into the seismic editor.
    ''' </summary>
    Private Sub mnuSeismicInfo_Click(ByVal d As System.Object, ByVal e As System.EventArgs) Handles mnuSeismicInfo.Click, btnSeismicInfo.Click, btnSiteSpecificData.Click


        ShowSeismicInfo()

    End Sub

    Private Sub chkShowPointLables_CheckedChanged(ByVal d As System.Object, ByVal e As System.EventArgs) Handles chkShowPointLables.CheckedChanged

        ' Invalidate forces picSoil to repaint, so its paint code picks up the new label setting.
        picSoil.Invalidate()

    End Sub

    Private Sub lnk_dz_LinkClicked(ByVal d As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnk_dz.LinkClicked, lnk_dz2.LinkClicked, lnkLSI.LinkClicked
        Call OpenFile(Me, "liquefaction/4results/3result_display_settings.html")
    End Sub

    Private Sub mnuHelpFeedback_Click(ByVal d As System.Object, ByVal e As System.EventArgs) Handles mnuForums.Click
        Call NovoTools.Project.Navigate2("liquefaction/feedback.html")
    End Sub

    Private Sub ResetLiquefactionParameters_Click(ByVal d As System.Object, ByVal e As System.EventArgs) Handles mnuExample.Click
        Try

            ' Answering No leaves the current analysis untouched.
            If MsgBox("Are you sure you want to reset the parameters of this analysis?" + vbCrLf + "This step cannot be undone.", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = vbNo Then Exit Sub

            ' The parameters are reset by loading InitialData.sle from the application's startup
            ' folder through the same handler used to open files.
            Call mnuOpenAll_Click(Application.StartupPath + "/InitialData.sle", -1)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub

    Private Sub DrySandSettlementToolStripMenuItem_Click(ByVal d As System.Object, ByVal e As System.EventArgs) Handles DrySandSettlementToolStripMenuItem.Click
        ' Jumps to the second main tab and the fifth output tab, both indexes being zero-based.
        tabMain.SelectedIndex = 1
        tabOutputs.SelectedIndex = 4
    End Sub

    Private Sub lblUserCSR_Click(ByVal d As System.Object, ByVal e As System.EventArgs) Handles lblUserCSR.Click
        ' Clicking the user CSR label opens the same seismic editor, so CSR pairs are edited and
        ' parsed in one place.
        Call ShowSeismicInfo()
    End Sub

End Class
End Namespace
