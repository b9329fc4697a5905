' Shows an options dialog that loads the user's preferences from the per-user application settings
' store, under strProductName and section "Settings", into its controls, and writes them back on
' save. SaveSettings writes every key, calls AppAndProjectVARS.LoadAppVARS, and then closes the
' form. Most combo choices are stored as one-based numbers, and the load code subtracts one to get
' the index back. The seismic-info link raises a public flag and then saves and closes like the
' Save button.
Namespace FenneTix
Public Class frmOptions

    ''' <summary>
    ''' Set True only by the seismic-info link; otherwise it keeps its default False.
    ''' </summary>
    Public blnShowSeismicInfo As Boolean

    Private Sub SaveSettings()
        ' A failed write skips to the next statement, so the remaining keys, the reload and the
        ' close still run.
        On Error Resume Next

        SaveSetting(strProductName, "Settings", "Default.Language", cmbLanguage.Text)

        SaveSetting(strProductName, "Settings", "Process.Dr", chkDr.Checked)
        SaveSetting(strProductName, "Settings", "Process.(N1)60", chkCn.Checked)
        SaveSetting(strProductName, "Settings", "Process.CSR", chkCSR.Checked)
        SaveSetting(strProductName, "Settings", "AutoCorrectBPT", chkAutoBPT.Checked)
        SaveSetting(strProductName, "Settings", "Dr.EconsideratioM8", chkM8.Checked)

        ' Stored as SelectedIndex + 1, so the second item (index 1) is saved as 2.
        SaveSetting(strProductName, "Settings", "Default.Dr", cmbDr.SelectedIndex + 1)
        SaveSetting(strProductName, "Settings", "Default.MSF", cmbMSF.SelectedIndex + 1)
        SaveSetting(strProductName, "Settings", "Default.LateralSpreading", cmbLateralSpreading.SelectedIndex + 1)
        SaveSetting(strProductName, "Settings", "Default.FC.NCEER", cmbFC_NCEER.SelectedIndex + 1)
        SaveSetting(strProductName, "Settings", "Default.FC.Cetin", cmbFC_Cetin.SelectedIndex + 1)
        SaveSetting(strProductName, "Settings", "Default.FC.Boulanger", cmbFC_Boulanger.SelectedIndex + 1)
        ' Unlike its neighbours, this key has no + 1, which matches the load code reading it back
        ' without subtracting one.
        SaveSetting(strProductName, "Settings", "Default.FC.Others", cmbFC_Others.SelectedIndex)

        SaveSetting(strProductName, "Settings", "Default.Rd.Boulanger", cmbRd_Boulanger.SelectedIndex + 1)
        SaveSetting(strProductName, "Settings", "Default.Rd.Cetin", cmbRd_Cetin.SelectedIndex + 1)
        SaveSetting(strProductName, "Settings", "Default.Rd.NCEER", cmbRd_NCEER.SelectedIndex + 1)
        SaveSetting(strProductName, "Settings", "Default.Rd.Others", cmbRd_Others.SelectedIndex + 1)

        SaveSetting(strProductName, "Settings", "Default.Rd", cmbRd.SelectedIndex + 1)

        ' Units are saved as 1 for metric and 2 otherwise.
        SaveSetting(strProductName, "Settings", "Default.Units", IIf(rbMetric.Checked, 1, 2))

        ' Runs only after every key has been written.
        AppAndProjectVARS.LoadAppVARS()

        Me.Close()
    End Sub

    Private Sub frmOptions_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        On Error Resume Next

        cmbLanguage.Text = GetSetting(strProductName, "Settings", "Default.Language", "Portuguese")

        ' GetSetting returns strings such as "True", which are converted to Boolean on assignment.
        ' Every default here is True except M8.
        chkDr.Checked = GetSetting(strProductName, "Settings", "Process.Dr", CStr(True))
        chkCn.Checked = GetSetting(strProductName, "Settings", "Process.(N1)60", CStr(True))
        chkCSR.Checked = GetSetting(strProductName, "Settings", "Process.CSR", CStr(True))
        chkAutoBPT.Checked = GetSetting(strProductName, "Settings", "AutoCorrectBPT", CStr(True))
        chkM8.Checked = GetSetting(strProductName, "Settings", "Dr.EconsideratioM8", CStr(False))

        ' These three combos, and the Cetin and Boulanger ones below, are set from constants or 0
        ' rather than from the keys SaveSettings writes.
        cmbDr.SelectedIndex = DR_STATIC - 1
        cmbMSF.SelectedIndex = MSF_STATIC - 1
        cmbLateralSpreading.SelectedIndex = LATERAL_SPREADING_STATIC - 1
        cmbFC_Cetin.SelectedIndex = 0
        cmbFC_Boulanger.SelectedIndex = 0
        ' The string default "2" minus 1 is evaluated numerically to 1, which selects the second
        ' item.
        cmbFC_NCEER.SelectedIndex = CInt(GetSetting(strProductName, "Settings", "Default.FC.NCEER", "2") - 1)
        ' No offset is applied, so the default "1" selects index 1.
        cmbFC_Others.SelectedIndex = CInt(GetSetting(strProductName, "Settings", "Default.FC.Others", "1"))

        cmbRd_Boulanger.SelectedIndex = 0
        cmbRd_Cetin.SelectedIndex = 0
        cmbRd_NCEER.SelectedIndex = CInt(GetSetting(strProductName, "Settings", "Default.Rd.NCEER", "1") - 1)
        cmbRd_Others.SelectedIndex = CInt(GetSetting(strProductName, "Settings", "Default.Rd.Others", "2") - 1)

        ' The default "3" gives index 2, the third item.
        cmbRd.SelectedIndex = CInt(GetSetting(strProductName, "Settings", "Default.Rd", "3") - 1)

        ' The current Units value wins. The stored Default.Units key is read only when Units is
        ' neither Metric nor English.
        If Units = UnitSystem.Metric Then
            rbMetric.Checked = True
        ElseIf Units = UnitSystem.English Then
            rbImperial.Checked = True
        Else
            If CDbl(GetSetting(strProductName, "Settings", "Default.Units", "1")) = 1 Then
                rbMetric.Checked = True
            Else
                rbImperial.Checked = True
            End If
        End If
    End Sub

    Private Sub frmOptions_HelpButtonClicked(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.HelpButtonClicked
        On Error Resume Next

        OpenFile(Me, "frmOptions.htm")
    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub lnkHelp1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles lnkHelp1.Click
        On Error Resume Next

        ' Both help links open the same "Settings" topic.
        OpenFile(Me, "Settings")
    End Sub

    Private Sub lnkHelp2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles lnkHelp2.Click
        On Error Resume Next

        OpenFile(Me, "Settings")
    End Sub

    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSave.Click
        SaveSettings()
    End Sub

    Private Sub lnkSeismicInfo_LinkClicked(ByVal sender As Object, ByVal e As LinkLabelLinkClickedEventArgs) Handles lnkSeismicInfo.LinkClicked
        ' The flag must be set before SaveSettings, because SaveSettings closes the form.
        blnShowSeismicInfo = True
        SaveSettings()
    End Sub
End Class
End Namespace
