' Handles this form's menu and button actions for loading project data, choosing and applying a
' visual skin, checking license activation, and exporting the soil picture or the focused grid to
' files. Start_VisualStyler creates the styler instance that SetProjectSkin later drives, so skin
' calls only take effect after it has run. Start_SmartSyncLicense may rewrite strProductName, set
' GDI_EVALUATION and LOCKED, or end the process; the name it settles on then keys the stored
' settings and is passed to the skin and license dialogs. Dialogs that edit data, loading and
' corrections, call SaveAllData once they close.
Imports FenneTix.clsLiq
Imports System.Math

Namespace FenneTix
Partial Public Class frmLiquefaction
    Inherits System.Windows.Forms.Form

    Private myLiq As Liquefaction
    ''' <summary>
    ''' Stays Nothing until Start_VisualStyler runs; before that, skin calls on it fail and are
    ''' swallowed by On Error Resume Next.
    ''' </summary>
    Private MyVisualStyler As SkinSoft.VisualStyler.VisualStyler


#Region "Loading/Saving Data"

    ''' <summary>
    ''' frmLoading gets the current Loading and the assessment takes the dialog's Loading back only
    ''' if blnConfirmed is set, so a cancelled dialog leaves the data and the label unchanged and
    ''' skips the save.
    ''' </summary>
    Private Sub MnuLoadingData_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnLoading.Click, mnuLoadingData.Click, btn_Loading.Click

        Try
            Dim frm As New frmLoading
            frm.Loading = Me.thisLiquefactionAssessment.Loading
            frm.ShowDialog()
            If frm.blnConfirmed Then
                Me.thisLiquefactionAssessment.Loading = frm.Loading
                ' The label is built from the three values only when IsReady reports the loading
                ' complete.
                If Me.thisLiquefactionAssessment.Loading.IsReady Then
                    lblLoading.Text = "Project: " & Me.thisLiquefactionAssessment.Loading.sngShield & "/ Location: " & Me.thisLiquefactionAssessment.Loading.sngAcTime & "/ Area: " & Me.thisLiquefactionAssessment.Loading.sngDisAhr
                Else
                    lblLoading.Text = "No project was loaded"
                End If
                ' Runs only on a confirmed dialog, so every accepted loading change is persisted
                ' at once.
                Call SaveAllData()
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        End Try

    End Sub

#End Region

#Region "License/Activation"

    ''' <summary>
    ''' ChooseSkin stores the user's choice under the product name, and SetProjectSkin reads it back
    ''' and applies it; any error in either step is ignored.
    ''' </summary>
    Private Sub mnuSkin_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuSkin.Click, btnSkin.Click

        On Error Resume Next

        Dim myProject As New JaldetiaTools.Project(False)

        myProject.ChooseSkin(strProductName)

        SetProjectSkin()

    End Sub

    Private Sub SetProjectSkin()

        On Error Resume Next

        ' The match is case sensitive. Names containing this suite name turn styling off and
        ' disable both skin controls, so the user cannot pick a skin afterwards.
        If strProductName.Contains("GallaRa") Then
            MyVisualStyler.Shutdown()
            mnuSkin.Enabled = False
            btnSkin.Enabled = False
        Else
            Dim myProject As New JaldetiaTools.Project(False)
            ' An empty path means no skin is stored, and Shutdown then returns the form to its
            ' default look.
            If myProject.GetSkinFile(strProductName) <> "" Then
                MyVisualStyler.LoadVisualStyle(myProject.GetSkinFile(strProductName))
            Else
                MyVisualStyler.Shutdown()
            End If

        End If

    End Sub

    ''' <summary>
    ''' The Is Nothing check makes repeated calls keep the first instance and its settings.
    ''' </summary>
    Private Sub Start_VisualStyler()
        Try
            If MyVisualStyler Is Nothing Then
                MyVisualStyler = New SkinSoft.VisualStyler.VisualStyler
                With MyVisualStyler
                    .License = New SkinSoft.VisualStyler.Licensing.VisualStylerLicense("YOUR_VISUALSTYLER_LICENSE_KEY")
                    .HookSystemColors = False
                    .HookSystemDrawing = False
                    .HookVisualStyles = False
                    .TextShadowVisible = False
                    .CustomBackgroundPaint = True
                    .ToolStripStyle = SkinSoft.VisualStyler.ToolStripRenderStyle.Office2003
                    .ShadowStyle = SkinSoft.VisualStyler.ShadowStyle.ExtendedWindows
                    .TextShadowVisible = True
                End With
            End If
        Catch ex As Exception
            MsgBox("License manager error: " & ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' Shows the license manager with the hardware activation code, the key list and a text summary
    ''' of unlock codes, then offers deactivation if the dialog asks for it.
    ''' </summary>
    Private Sub CheckAppActivation()

        On Error Resume Next

        Dim ActivationCode As String
        Dim myProject As New JaldetiaTools.Project(False)

        ActivationCode = HardwareDetector.ActivationCode(True, True, False, False)

        ' The checks run in order and each one overwrites the text, so General wins over Paid,
        ' which wins over NFR; with both NFR and General set, only General is shown.
        Dim ProductKeys As String = "None"
        If License_UnlockCode_NFR Then
            ProductKeys = "NFR (" & License_NumberOfLicenses_NFR & ")" & vbNewLine & License_UnlockCode_NFR_Description
        End If
        If License_UnlockCode_Commercial Then
            ProductKeys = "Paid (" & License_NumberOfLicenses_Commercial
        End If
        If License_UnlockCode_General Then
            ProductKeys = "General (" & License_NumberOfLicenses_General & ")" & vbNewLine & License_UnlockCode_General_Description
        End If

        myProject.ShowLicenseManager(HardwareDetector.IsLicensed(), ActivationCode, LicenseManager().GetKeyList, DirectCast(LicenseManager().Values, System.Collections.IList), ProductKeys, strProductName, Application.ProductVersion.ToString)

        ' ForceLicenseDeactivation is read after the manager dialog closes, so the confirmation
        ' appears only when that dialog set it.
        If myProject.ForceLicenseDeactivation Then
            myProject.ShowDeactivationConfirmation(ActivationCode, License_MessageText)
        End If

    End Sub

    ''' <summary>
    ''' Startup license check. After the DLL test it reads the license manager values, fixes the
    ''' product name, then chooses the evaluation and locked state before showing the splash.
    ''' </summary>
    Private Sub Start_SmartSyncLicense()

        Try

            ' The checksum branch runs only when the named DLL is in the startup folder; without
            ' it, checking goes straight to the license manager.
            If System.IO.File.Exists(Application.StartupPath & "\" & DLLNAME) Then
                If HardwareDetector.VerifyDllChecksum(System.IO.File.OpenRead(Application.StartupPath & "\" & DLLNAME).ToString) Then
                    ' The standard license type is stored under the product name, and End then
                    ' terminates the process.
                    SaveSetting(strProductName, UNITS_SECTION, LICENSE_TYPE_KEY, LICENSE_STANDARD)
                    MsgBox("This license key DOES NOT include " & strProductName & " seats. Data saving and importing will be disabled.", MsgBoxStyle.Information)
                    GDI_EVALUATION = True
                    End
                ElseIf HardwareDetector.IsLicensed() Then
                    MsgBox("This program requires " & strProductName & " license key." & vbNewLine & vbNewLine & "The program will close", MsgBoxStyle.Critical)
                Else
                    MsgBox("License error: " & HardwareDetector.IsLicensed() & vbNewLine & vbNewLine & "The program will close. Hardware ID: " & License_HardwareID, MsgBoxStyle.Critical)
                End If
            End If

            If LicenseManager().Count > 0 Then
                ' The "code" entry is read whenever the manager holds any entry.
                RESOURCE_MANAGER_LICENSENUMBER = LicenseManager()("code").ToString

                If LicenseManager().Contains("PAG") Then strProductName = strProductName & " (" & LicenseManager()("PAG").ToString & " Users)"
                If LicenseManager().Contains("OTHER") Then strProductName = strProductName & " (" & LicenseManager()("OTHER").ToString & " Users)"

                ' The appended user count is kept only if the new name contains "pag" or "other".
                ' For example, "Liq" with a PAG of 5 becomes "Liq (5 Users)", which contains
                ' neither, so splitting at "(" gives "Liq" again.
                If Not (strProductName.ToLower.Contains("pag") Or strProductName.ToLower.Contains("other")) Then
                    strProductName = strProductName.Split("("c)(0).Trim()
                End If

                ' SaveSetting keys on the current strProductName, so moving this above the
                ' renaming above changes where the value is stored. A number containing "standard"
                ' is stored as empty.
                SaveSetting(strProductName, UNITS_SECTION, "LicenseNumber", IIf(RESOURCE_MANAGER_LICENSENUMBER.ToLower.Contains("standard"), "", RESOURCE_MANAGER_LICENSENUMBER))

                ' Uses the same activation code arguments as the license dialog, so both see the
                ' same hardware code.
                CurrentProject.CheckSubscription(HardwareDetector.ActivationCode(True, True, False, False), LicenseManager().GetKeyList, DirectCast(LicenseManager().Values, System.Collections.IList), strProductName, Application.ProductVersion.ToString)
            End If

            ' Names with "gallara" always end the program; the soils branch ends it when the key
            ' check fails; otherwise LOCKED follows HardwareDetector.IsLicensed.
            If strProductName.ToLower.Contains("gallara") Then
                LOCKED = True
                MsgBox("The GallaRa suite does not include this program." & vbNewLine & vbNewLine & "Contact sales@vendor.example" & vbNewLine & vbNewLine & "The program will close", MsgBoxStyle.Information)
                End
            ElseIf strProductName.ToLower.Contains("granular and cohesive soils") Then
                ' The dongle requirement is set before _StartupKey is called; a False result sets
                ' evaluation and locked mode and ends the program.
                CurrentProject.Security.LicenseRequiresDongle = True
                GDI_EVALUATION = Not (CurrentProject.Security._StartupKey(strProductName, "", 30261))
                LOCKED = GDI_EVALUATION
                If GDI_EVALUATION Then End
            Else
                GDI_EVALUATION = False
                LOCKED = Not HardwareDetector.IsLicensed()
            End If

            ' A locked state shows a fixed warning on the splash; otherwise the splash shows the
            ' license number read above.
            CurrentProject.ShowSplash(strProductName, My.Application.Info.Description, My.Application.Info.Version.ToString, IIf(LOCKED, "No valid activation key found. Hardware ID: " & License_NumberOfLicenses_NFR & ", " & License_UnlockCode_NFR_Description, RESOURCE_MANAGER_LICENSENUMBER))

            ' This inner Try keeps a failure to store the activation code from reaching the outer
            ' handler, which would end the program.
            Try
                SaveSetting(strProductName, APPLICATION_SECTION, DONGLE_KEY, HardwareDetector.ActivationCode(True, True, False, False))
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.OkOnly, "Error")
            End Try

        Catch ex As Exception
            ' Any other failure during the license check ends the program after the message.
            MsgBox(ex.Message, MsgBoxStyle.Information, "Licensing Error")
            End
        End Try
    End Sub

    Private Sub mnuLicenseManager_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuLicenseManager.Click
        CheckAppActivation()
    End Sub

    ''' <summary>
    ''' The status label, the status button and the license info menu all open the same license
    ''' manager as the menu item above.
    ''' </summary>
    Private Sub lblTrial_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblTrial.Click, btnStatus.Click, mnuViewLicenseInfo.Click
        CheckAppActivation()
    End Sub

#End Region

#Region "Save Graphics as Image"

    ''' <summary>
    ''' Cancelling returns before anything is written; after saving, the bitmap opens with the
    ''' shell's default handler.
    ''' </summary>
    Private Sub lnkSaveLayering_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkSaveLayering.LinkClicked

        Try
            Dim saveFileDialogX As New SaveFileDialog()

            With saveFileDialogX
                .Title = "Save CPT chart chart as picture"
                .Filter = "Bitmaps (*.bmp)|*.bmp"
                .FilterIndex = 1
                .AddExtension = True
                If (.ShowDialog() = System.Windows.Forms.DialogResult.Cancel) Then
                    Exit Sub
                End If
                Call SaveBitMap(.FileName)

                Process.Start(.FileName)
            End With

        Catch ex As Exception
            lnkSaveLayering.Visible = True
            lblCopyRight.Visible = False
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try

    End Sub

    Private Sub SaveBitMap(ByVal FileName As String)

        Dim myMap As Bitmap

        Try
            lnkSaveLayering.Visible = False
            lblCopyRight.Visible = True
            Application.DoEvents()

            myMap = CreateBitMap()
            myMap.Save(FileName, System.Drawing.Imaging.ImageFormat.Bmp)
            ' The bitmap is released right after saving so the file is not left open by this
            ' process.
            myMap.Dispose()

            lnkSaveLayering.Visible = True
            lblCopyRight.Visible = False

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        End Try

    End Sub

    ''' <summary>
    ''' Copies the picSoil area plus a one-pixel border from the window DC into a new bitmap and
    ''' returns it; the caller owns and disposes it.
    ''' </summary>
    Private Function CreateBitMap() As Bitmap
        On Error Resume Next
        Dim g As Graphics
        Dim mg As Graphics
        Dim map As Bitmap
        Dim dc1 As IntPtr
        Dim dc2 As IntPtr

        g = Me.CreateGraphics()
        map = New Bitmap(picSoil.Width + 2, picSoil.Height + 2, g)
        mg = Graphics.FromImage(map)
        dc1 = mg.GetHdc
        dc2 = GetWindowDC(Handle)
        ' The source offset is fixed from tabMain's position plus constant margins, so moving
        ' picSoil or tabMain changes which part of the window is copied.
        If dc2 <> IntPtr.Zero Then BitBlt(dc1, 0, 0, picSoil.Width + 2, picSoil.Height + 2, dc2, picSoil.Left + tabMain.Left + 6, tabMain.Top + 60, &HCC0020)
        mg.ReleaseHdc(dc1)
        ' Where there is no window DC to copy from (Mono has no user32), the profile draws itself into the bitmap.
        If dc2 = IntPtr.Zero Then picSoil.DrawToBitmap(map, New Rectangle(1, 1, picSoil.Width, picSoil.Height))
        ' The window DC is released only when one was obtained, matching the branch that copied
        ' from it.
        If dc2 <> IntPtr.Zero Then ReleaseDC(Handle, dc2)
        mg.Dispose() : g.Dispose()
        Return map
    End Function

    ''' <summary>
    ''' Writes the focused grid as comma-separated text, keeping only visible cells plus fixed cells
    ''' and merged ranges. If focus is not on a C1FlexGrid, DirectCast throws and the catch shows
    ''' the message.
    ''' </summary>
    Private Sub SaveAsTextFileToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SaveAsTextFileToolStripMenuItem.Click

        'Export grid to csv
        Dim saveFileDialogX As New SaveFileDialog()

        Try
            With saveFileDialogX
                .Title = "Save grid to Excel File"
                .Filter = "Excel Files (*.xls)|*.xls"
                .AddExtension = True
                .FileName = ""
                .FilterIndex = 1
                If (.ShowDialog() = System.Windows.Forms.DialogResult.Cancel) Then
                    Exit Sub
                End If

                DirectCast(Me.ActiveControl, C1.Win.C1FlexGrid.C1FlexGrid).SaveGrid(.FileName, _
                     C1.Win.C1FlexGrid.FileFormatEnum.TextComma, C1.Win.C1FlexGrid.FileFlags.VisibleOnly _
                     Or C1.Win.C1FlexGrid.FileFlags.IncludeFixedCells Or C1.Win.C1FlexGrid.FileFlags.SaveMergedRanges _
                     Or C1.Win.C1FlexGrid.FileFlags.IncludeMergedRanges)

                Process.Start(.FileName)
            End With

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try

    End Sub

#End Region

#Region "Text box Selection onFocus Enter"

    ''' <summary>
    ''' Any edit to the groundwater level repaints the soil profile so the drawing follows the typed
    ''' value.
    ''' </summary>
    Private Sub NumericTextBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtGWT.TextChanged
        On Error Resume Next
        picSoil.Invalidate()
    End Sub

    ''' <summary>
    ''' Clicking the caption label selects all text in the groundwater box.
    ''' </summary>
    Private Sub Label38_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label38.Click
        On Error Resume Next
        SelectAllTextInControl(Me, "txtGWT")
    End Sub

#End Region


    ''' <summary>
    ''' Moves the group box for the checked test type onto a corrections dialog. The first checked
    ''' option wins, and with none checked the dialog opens empty.
    ''' </summary>
    Private Sub DetailsClick(ByVal sender As Object, ByVal e As System.EventArgs)

        Try

            Dim frm As New frmCorrections

            If rbSPT.Checked Then
                frm.Controls.Add(grpSPT)
                grpSPT.Location = New Point(5, 5)
                grpSPT.Visible = True

            ElseIf rbBPT.Checked Then
                frm.Controls.Add(grpBDT)
                grpBDT.Location = New Point(5, 5)
                grpBDT.Visible = True

            ElseIf rbVs.Checked Then
                frm.Controls.Add(grpVs)
                grpVs.Location = New Point(5, 5)
                grpVs.Visible = True
            End If

            frm.ShowDialog()

            ' All three groups are hidden after the dialog closes, whichever was shown, and the
            ' data is then saved.
            grpSPT.Visible = False
            grpBDT.Visible = False
            grpVs.Visible = False

            Call SaveAllData()

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

End Class

End Namespace
