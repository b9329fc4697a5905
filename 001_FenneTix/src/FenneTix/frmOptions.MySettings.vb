' Edits the program's options in My.Settings. Loading copies each stored setting into its control.
' Save writes the controls back through updateDefaults and, when the language has changed, records
' the new culture name in intro_language.txt beside the executable. Cancel and the window's close
' button only hide the form, so My.Settings stay as they were and the form keeps its state for the
' next showing. The fines-content and rd choices are stored per method under keys built as strFC_
' or strRd_ plus common, Cetin, NCEER or Boulanger, so load and save must use the same suffixes.
Imports System.Windows.Forms.Form
Imports System.Drawing.Font
Namespace FenneTix
Partial Public Class frmOptions
#If False Then ' the dialog on My.Settings; frmOptions.vb, which the main window reads, is the one in use

    Public blnShowSeismicInfo As Boolean

    Private Sub OptionsDialog_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        'Load in the current user settings

        Me.chkAutoBPT.Checked = My.Settings.blnAutoCPT
        Me.chkDr.Checked = My.Settings.blnDr
        Me.chkCSR.Checked = My.Settings.blnCSR
        Me.chkCn.Checked = My.Settings.blnCn

        'Default Settings Tab
        Me.cmbDr.SelectedItem = My.Settings.strDrDefault
        Me.cmbMSF.SelectedItem = My.Settings.strMoistureSusceptible

        Dim cultId As Integer
        ' Any culture other than en-CA selects index 1, so the list needs English first. Save maps
        ' the text "English" back to en-CA and any other item to fr-CA.
        If My.Settings.strDefaultLanguage = "en-CA" Then
            cultId = 0
        Else
            cultId = 1
        End If
        Me.cmbLanguage.SelectedIndex = cultId

        If My.Settings.blnDefaultImperial Then
            Me.rbImperial.Checked = True
        Else
            Me.rbMetric.Checked = True
        End If

        ' Only sets the check; when blnM8 is false the box keeps its designer state.
        If My.Settings.blnM8 Then
            Me.chkM8.Checked = True
        End If

        Dim type As String
        Dim fc As String
        Dim rd As String

        ' Each pass picks one method suffix, reads both stored strings under that suffix and gives
        ' them to that method's pair of lists.
        For x = 0 To 3

            If x = 0 Then
                type = "common"
            ElseIf x = 1 Then
                type = "Cetin"
            ElseIf x = 2 Then
                type = "NCEER"
            ElseIf x = 3 Then
                type = "Boulanger"
            End If

            ' The indexer looks up a setting by its name, so a suffix with no matching setting
            ' fails at run time.
            fc = My.Settings().Item("strFC_" & type)
            rd = My.Settings().Item("strRd_" & type)

            Select Case type
                Case "common"
                    Me.cmbFC_Others.SelectedItem = fc
                    Me.cmbRd_Others.SelectedItem = rd
                Case "Cetin"
                    Me.cmbFC_Cetin.SelectedItem = fc
                    Me.cmbRd_Cetin.SelectedItem = rd
                Case "NCEER"
                    Me.cmbFC_NCEER.SelectedItem = fc
                    Me.cmbRd_NCEER.SelectedItem = rd
                Case "Boulanger"
                    Me.cmbFC_Boulanger.SelectedItem = fc
                    Me.cmbRd_Boulanger.SelectedItem = rd
            End Select

        Next

        ' True selects index 1, the include-seismic choice that updateDefaults reads back.
        If My.Settings.blnRdOK Then
            Me.cmbRd.SelectedIndex = 1
        Else
            Me.cmbRd.SelectedIndex = 0
        End If

        Me.cmbLateralSpreading.SelectedItem = My.Settings.strLateralSpreadingMeth
        Me.cmbPaperSize.SelectedItem = My.Settings.strDefaultPaperSize

    End Sub

#Region "Main Dialog"

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click

        ' Taken before updateDefaults overwrites it, so the comparison below sees the old and the
        ' new culture name.
        Dim oldCulture As String = My.Settings.strDefaultLanguage

        updateDefaults()

        Dim strNewCulture As String = My.Settings().strDefaultLanguage

        If Not oldCulture = strNewCulture Then

            ' The folder comes from cutting the executable's name out of the assembly path. It
            ' keeps its trailing separator, so file names are appended directly.
            Dim appPath As String = System.Reflection.Assembly.GetExecutingAssembly().Location.Replace("FenneTix.exe", "")

            Try

                ' The file is deleted and then written with append False, so it holds only the new
                ' culture name, e.g. fr-CA.
                If My.Computer.FileSystem.FileExists(appPath & "intro_language.txt") Then
                    My.Computer.FileSystem.DeleteFile(appPath & "intro_language.txt")
                End If

                My.Computer.FileSystem.WriteAllText(appPath & "intro_language.txt", strNewCulture, False)

            Catch ex As Exception

                ' If writing the language file fails, the error is shown, goes to a log named by
                ' tick count, and Save still hides the dialog.
                MsgBox(ex.Message, MsgBoxStyle.Exclamation)
                Dim tmr As Double = My.Computer.Clock.TickCount
                Dim path As String = My.Computer.FileSystem.GetParentPath(appPath)
                My.Computer.FileSystem.WriteAllText(path & "\errorlog_" & tmr & ".txt", ex.Message & ex.StackTrace, True)

            End Try

        End If

        Me.Hide()

    End Sub

    ''' <summary>
    ''' Copies the controls into My.Settings in memory; this dialog makes no call to
    ''' My.Settings.Save.
    ''' </summary>
    Private Sub updateDefaults()

        'Lateral spreading method
        My.Settings.strLateralSpreadingMeth = cmbLateralSpreading.SelectedItem

        'Update Settings
        If chkM8.Checked = True Then
            My.Settings.blnM8 = True
        Else
            My.Settings.blnM8 = False
        End If

        'Name in the settings: strFC_common, strFC_NCEER, strFC_Cetin, strFC_Boulanger
        Dim fc_keys() As String = {"strFC_common", "strFC_NCEER", "strFC_Cetin", "strFC_Boulanger"}
        ' Keys and values are paired by position: index 0 is common with the Others lists, then
        ' NCEER, Cetin and Boulanger. This order differs from the load loop, but each key still
        ' meets its own list.
        Dim fc_vals() As String = {Me.cmbFC_Others.SelectedItem, Me.cmbFC_NCEER.SelectedItem, Me.cmbFC_Cetin.SelectedItem, Me.cmbFC_Boulanger.SelectedItem}

        Dim rd_keys() As String = {"strRd_common", "strRd_NCEER", "strRd_Cetin", "strRd_Boulanger"}
        Dim rd_vals() As String = {cmbRd_Others.SelectedItem, cmbRd_NCEER.SelectedItem, cmbRd_Cetin.SelectedItem, cmbRd_Boulanger.SelectedItem}

        'Update the fc / rd values and save the data into user settigns
        For x = 0 To 3
            My.Settings.Item(fc_keys(x)) = fc_vals(x)
            My.Settings.Item(rd_keys(x)) = rd_vals(x)
        Next

        Dim applyRD As Boolean

        ' Any index other than 1, including -1 when nothing is selected, stores False.
        If Me.cmbRd.SelectedIndex = 1 Then 'Include seismic
            applyRD = True
        Else
            applyRD = False
        End If

        My.Settings.blnRdOK = applyRD

        'Lateral spreading method
        My.Settings.strLateralSpreadingMeth = cmbLateralSpreading.SelectedItem

        'Language and unit system
        Dim unit As Boolean
        Dim cultName As String

        If cmbLanguage.SelectedItem = "English" Then
            cultName = "en-CA"
        Else
            cultName = "fr-CA"
        End If

        If rbImperial.Checked Then
            unit = True
        Else
            unit = False
        End If

        My.Settings.blnDefaultImperial = unit
        My.Settings.strDefaultLanguage = cultName

    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.Hide()
    End Sub

    Private Sub OptionsDialog_FormClosing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Me.FormClosing
        ' Cancelling the close keeps the form alive while hidden, so blnShowSeismicInfo and the
        ' control values persist between showings.
        Me.Hide()
        e.Cancel = True
    End Sub

    Private Sub lshowRD_SelectedIndexChanged(sender As Object, e As EventArgs)

        ' The main rd choice forces all four per-method rd lists to the same index, 1 or 0, so
        ' each of those lists must hold at least two items.
        If Me.cmbRd.SelectedIndex = 1 Then
            Me.cmbRd_Cetin.SelectedIndex = 1
            Me.cmbRd_Boulanger.SelectedIndex = 1
            Me.cmbRd_NCEER.SelectedIndex = 1
            Me.cmbRd_Others.SelectedIndex = 1
        Else
            Me.cmbRd_Cetin.SelectedIndex = 0
            Me.cmbRd_Boulanger.SelectedIndex = 0
            Me.cmbRd_NCEER.SelectedIndex = 0
            Me.cmbRd_Others.SelectedIndex = 0
        End If

    End Sub

    Private Sub lnkSeismicInfo_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkSeismicInfo.LinkClicked

        'Show a PDF file that has information on the seismic settings
        Dim path As String = System.Reflection.Assembly.GetExecutingAssembly.Location.Replace("FenneTix.exe", "")

        ' Dir returns an empty string when the file is missing, so the message is shown in place
        ' of a failing start. Process.Start opens the PDF in the program the system associates
        ' with that file type.
        If Dir(path & "Seismic_Params.pdf") = "" Then
            MsgBox("Can't find the seismic parameters help file.")
            Exit Sub
        End If

        Process.Start(path & "Seismic_Params.pdf")

    End Sub

#End Region

#End If
End Class
End Namespace
