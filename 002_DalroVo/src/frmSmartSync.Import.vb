Imports DalroVo.SmartSync

Partial Public Class frmSmartSync
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Calculate the conversion factor between Input/Output Units and Vislog Units
    ''' </summary>
    Private Sub CalculateXfactor()

        ' btnImport_Click and a change of depth unit call this. An unmatched unit has no Case Else, so xFactor keeps
        ' its previous value. Example: a 250 cm depth with metric output gives 250 * 0.01 = 2.5 m.
        Select Case cmbProj_DepthUnit.Text
            Case Is = enVisLogUnits.Millimeters
                If MetricOutputUnits Then
                    xFactor = 0.001 ' mm
                Else
                    xFactor = 0.0032808399 ' feet
                End If
            Case Is = enVisLogUnits.Centimeter
                If MetricOutputUnits Then
                    xFactor = 0.01 ' cm
                Else
                    xFactor = 0.0328084 ' feet
                End If
            Case Is = enVisLogUnits.Meters
                If MetricOutputUnits Then
                    xFactor = 1 ' meters
                Else
                    xFactor = 3.28084 ' feet
                End If
            Case Is = enVisLogUnits.Inches
                If MetricOutputUnits Then
                    xFactor = 0.0254 ' meters
                Else
                    xFactor = 0.0833333333 ' feet
                End If
            Case Is = enVisLogUnits.Feet
                If MetricOutputUnits Then
                    xFactor = 0.3048 ' meters
                Else
                    xFactor = 1 ' feet
                End If
            Case Is = enVisLogUnits.Yards
                If MetricOutputUnits Then
                    xFactor = 0.9144 ' meters
                Else
                    xFactor = 3 ' feet
                End If
        End Select


    End Sub

    ''' <summary>
    ''' --[MAIN BUTTON]-----------
    ''' Loads the data from the database
    ''' </summary>
    Private Sub btnImport_Click(sender As Object, e As EventArgs) Handles btnImport.Click
        '******************************************
        Try
            ' The loop below moves the selection through every borehole, so the user's choice is
            ' captured first. It is -1 when nothing was selected.
            Dim SelectedBorehole As Integer = lstBoreholes.SelectedIndex ' Save the Selected Index

            If chkSaveSettings.Checked Then SaveMySettings()

            ' Reinitialize The list
            Boreholes = New List(Of stData_Borehole)()
            ' Must run before the loop, because the GWT level and RefreshSoilLayers scale depths
            ' by xFactor.
            CalculateXfactor()

            For x As Integer = 0 To lstBoreholes.Items.Count - 1
                ' Selecting each row is what makes lstBoreholes.Text name the current borehole for
                ' the queries that follow.
                lstBoreholes.SelectedIndex = x
                ' A new list per borehole, so each one keeps its own SPT results.
                SPT = New List(Of stData_SPT)() ' Reinitialize the SPT list
                CalculateAllSPT(True)
                RefreshSoilLayers()

                Dim GWT As String = getGWT(cmbBoreholes_Table.Text, cmbBorehole_Title.Text, lstBoreholes.Text, cmbBorehole_GWT.Text)

                Dim TMP As New stData_Borehole
                TMP.Title = lstBoreholes.Items(x).ToString ' Here we put the borehole Name.

                ' An empty GWT value means no groundwater. Any other text goes through Val, so
                ' non-numeric text gives level 0.
                If GWT = "" Then
                    TMP.GWT.Exists = False
                Else
                    TMP.GWT.Exists = True
                    TMP.GWT.Level = Val(GWT) * xFactor
                End If
                TMP.SPT = SPT
                TMP.SoilLayers = SoilLayers
                TMP.Coords = Coordinates
                If TMP.SoilLayers.Count > 0 Then
                    ' Total depth is taken from the last layer's ToDepth, so layers are expected
                    ' in depth order. With no layers TotalDepth keeps its default, and the
                    ' borehole is skipped below.
                    TMP.TotalDepth = TMP.SoilLayers(TMP.SoilLayers.Count - 1).ToDepth
                End If

                ' Only add the borehole if the total depth is greater than 0
                If IsVisLog Or SelectedBorehole = lstBoreholes.SelectedIndex Then
                    If TMP.TotalDepth > 0 Then
                        Boreholes.Add(TMP)
                    End If
                End If
            Next

            blnConfirmed = True ' Makes the Data valid.
            ' A 1-based unit code. With no unit selected, -1 + 1 gives 0.
            DepthUnit = cmbProj_DepthUnit.SelectedIndex + 1

            Me.Close()
        Catch ex As Exception
            ' On failure the dialog stays open and blnConfirmed is not set.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
            Exit Sub
        End Try
        '******************************************
    End Sub

    ''' <summary>
    ''' Save the Mapping Information in a text file
    ''' </summary>
    Private Sub SaveMySettings(Optional ByVal strFileName As String = "")
        ' The .bmp file is plain text: sections start with an asterisk line and fields are
        ' separated by "|". LoadMySettings reads it by fixed line order and field position, so any
        ' change here must be mirrored there. A "|" inside a value would shift every later field.
        Try
            If strFileName = "" Then
                ' Only gINT and GAEA have their own default file. Every other type shares
                ' gINT.bmp.
                If DatabaseType = enDatabaseType.gINT Then
                    strFileName = My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData & "\gINT.bmp"
                ElseIf DatabaseType = enDatabaseType.GAEA Then
                    strFileName = My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData & "\Gaea.bmp"
                Else
                    strFileName = My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData & "\gINT.bmp"
                End If
            End If

            Dim objWriter As New System.IO.StreamWriter(strFileName)
            With objWriter

                .WriteLine("********************")
                .WriteLine(cmbProj_Table.Text & "|" & cmbProj_Title.Text & "|" & cmbProj_DepthUnit.Text)
                .WriteLine("")
                .WriteLine("********************")
                .WriteLine(cmbBoreholes_Table.Text & "|" & cmbBorehole_Title.Text & "|" & cmbBorehole_GWT.Text)
                .WriteLine(cmbCoordinatesTable.Text & "|" & cmbX.Text & "|" & cmbY.Text & "|" & cmbZ.Text)
                .WriteLine("")
                .WriteLine("********************")
                .WriteLine(cmbSoilLayers_Table.Text & "|" & cmbSoilLayers_From.Text & "|" & cmbSoilLayers_To.Text & "|" & cmbSoilLayers_Symbol.Text)
                .WriteLine("")
                .WriteLine("********************")
                ' Booleans are written as their text, which LoadMySettings converts back by
                ' implicit assignment.
                .WriteLine(cmbTest_Table.Text & "|" & cmbTest_Depth.Text & "|" & Val(rbSeparate.Checked) & "|" & chkRefusalBlows.Checked & "|" & chkRefusalPenetration.Checked & "|" & chkRemoveRefusals.Checked)
                .WriteLine(txtRefusalBlows.Text & "|" & txtRefusalPenetration.Text)
                .WriteLine(getSelectedItemsAsString(lstBlows))
                .WriteLine(getSelectedItemsAsString(lstPenetrations))
                .WriteLine("")
                .Close()
            End With
            objWriter = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "SmartSync")
        End Try
    End Sub

    ''' <summary>
    ''' Loads the Mapping Information from a text file
    ''' </summary>
    Private Sub LoadMySettings(Optional ByVal strMappingFile As String = "")
        Dim AppdataPath As String = My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData
        Dim AppdataPath_File As String
        If DatabaseType = enDatabaseType.gINT Then
            If strMappingFile = "" Then strMappingFile = AppdataPath & "\gINT.bmp"
            AppdataPath_File = AppdataPath & "\gINT.bmp"
        ElseIf DatabaseType = enDatabaseType.GAEA Then
            If strMappingFile = "" Then strMappingFile = AppdataPath & "\Gaea.bmp"
            AppdataPath_File = AppdataPath & "\Gaea.bmp"
        Else
            If strMappingFile = "" Then strMappingFile = AppdataPath & "\gINT.bmp"
            AppdataPath_File = AppdataPath & "\gINT.bmp"
        End If

        ' A missing mapping file is silently ignored, and the current mapping stays as it is.
        If Not System.IO.File.Exists(strMappingFile) Then
            Exit Sub
        End If
        ' The source is copied over the per-user AppData file and read from there, so that copy
        ' always matches the last loaded mapping.
        If strMappingFile <> AppdataPath_File Then System.IO.File.Copy(strMappingFile, AppdataPath_File, True)
        strMappingFile = AppdataPath_File


        Using objReader As New System.IO.StreamReader(strMappingFile)
            With objReader

                .ReadLine() ' Continue bypass the line of asterisk
                Dim strLine As String
                strLine = .ReadLine
                ' A line with too few fields throws here. With no handler in this method, the caller's
                ' handler shows the message and earlier fields stay applied.
                cmbProj_Table.Text = strLine.Split("|")(0)
                cmbProj_Title.Text = strLine.Split("|")(1)
                cmbProj_DepthUnit.Text = strLine.Split("|")(2)

                .ReadLine() ' Continue bypass the line of asterisk
                .ReadLine() ' Continue bypass the space
                strLine = .ReadLine
                cmbBoreholes_Table.Text = strLine.Split("|")(0)
                cmbBorehole_Title.Text = strLine.Split("|")(1)
                cmbBorehole_GWT.Text = strLine.Split("|")(2)

                strLine = .ReadLine
                cmbCoordinatesTable.Text = strLine.Split("|")(0)
                cmbX.Text = strLine.Split("|")(1)
                cmbY.Text = strLine.Split("|")(2)
                cmbZ.Text = strLine.Split("|")(3)

                .ReadLine() ' Continue bypass the line of asterisk
                .ReadLine() ' Continue bypass the space
                strLine = .ReadLine
                cmbSoilLayers_Table.Text = strLine.Split("|")(0)
                cmbSoilLayers_From.Text = strLine.Split("|")(1)
                cmbSoilLayers_To.Text = strLine.Split("|")(2)
                cmbSoilLayers_Symbol.Text = strLine.Split("|")(3)

                .ReadLine() ' Continue bypass the line of asterisk
                .ReadLine() ' Continue bypass the space
                strLine = .ReadLine
                cmbTest_Table.Text = strLine.Split("|")(0)
                cmbTest_Depth.Text = strLine.Split("|")(1)
                rbSeparate.Checked = strLine.Split("|")(2)
                chkRefusalBlows.Checked = strLine.Split("|")(3)
                chkRefusalPenetration.Checked = strLine.Split("|")(4)
                chkRemoveRefusals.Checked = strLine.Split("|")(5)

                strLine = .ReadLine
                txtRefusalBlows.Text = strLine.Split("|")(0)
                txtRefusalPenetration.Text = strLine.Split("|")(1)

                strLine = .ReadLine
                ' Entries not present in the list are skipped. Items that are already checked are not
                ' unchecked, so this adds to the current checks.
                For x As Int16 = 0 To strLine.Split("|").Length - 1 ' From 0 to the end
                    If lstBlows.Items.Contains(strLine.Split("|")(x)) Then
                        ' Setting Text selects the matching item, which lets SelectedIndex be checked
                        ' on the next line.
                        lstBlows.Text = strLine.Split("|")(x)
                        lstBlows.SetItemChecked(lstBlows.SelectedIndex, True)
                    End If
                Next

                strLine = .ReadLine
                For x As Int16 = 0 To strLine.Split("|").Length - 1 ' From 0 to the end
                    If lstPenetrations.Items.Contains(strLine.Split("|")(x)) Then
                        lstPenetrations.Text = strLine.Split("|")(x)
                        lstPenetrations.SetItemChecked(lstPenetrations.SelectedIndex, True)
                    End If
                Next

                .Close()
                CalculateAllSPT(False) ' Calculate the SPT - but don't delete if there are no blows.

            End With
        End Using

    End Sub

    ''' <summary>
    ''' Loads the data from gINT or GAEA files and saves it in the bitmap
    ''' </summary>
    Private Sub btnImportGINT_Click(sender As Object, e As EventArgs) Handles btnImportGINT.Click

        Dim MyFileDialog As OpenFileDialog = New OpenFileDialog()
        Try
            With MyFileDialog
                .Title = "Open Project File"
                .Filter = "gINT Project Files (*.GPJ)|*.gpj|GAEA Project files (*.GTT)|*.gtt"
                .FileName = ""
                .FilterIndex = 0
                If .ShowDialog() = System.Windows.Forms.DialogResult.Cancel Then
                    Exit Sub ' If Cancel Pressed the program will be interrupted
                End If
                dataFilename = .FileName
                ' FilterIndex is 1-based here: 1 is the gINT filter, and the other one the GAEA
                ' filter.
                If .FilterIndex = 1 Then
                    DatabaseType = enDatabaseType.gINT
                Else
                    DatabaseType = enDatabaseType.GAEA
                End If
                LoadGINT(MetricOutputUnits)
                ' Runs after LoadGINT because the checked lists only restore entries that are
                ' already in their items.
                LoadMySettings()
            End With

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
            Exit Sub
        End Try


    End Sub

    ''' <summary>
    ''' Loads the Mapping Information from a text file (not the bitmap)
    ''' </summary>
    Private Sub btnLoadMapping_Click(sender As Object, e As EventArgs) Handles btnLoadMapping.Click
        Dim MyFileDialog As OpenFileDialog = New OpenFileDialog()
        Try
            With MyFileDialog
                .Title = "Open Mapping Information"
                .Filter = "Mapping files (*.BMP)|*.bmp"
                .FileName = ""
                .FilterIndex = 0
                If .ShowDialog() = System.Windows.Forms.DialogResult.Cancel Then
                    Exit Sub ' If Cancel Pressed the program will be interrupted
                End If
                LoadMySettings(.FileName)
            End With
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
            Exit Sub
        End Try
    End Sub

    Private Sub btnSaveMapping_Click(sender As Object, e As EventArgs) Handles btnSaveMapping.Click
        Dim MyFileDialog As SaveFileDialog = New SaveFileDialog()
        Try
            With MyFileDialog
                .Title = "Save Mapping Information"
                .Filter = "Mapping files (*.BMP)|*.bmp"
                .FileName = ""
                .FilterIndex = 0
                If .ShowDialog() = System.Windows.Forms.DialogResult.Cancel Then
                    Exit Sub ' If Cancel Pressed the program will be interrupted
                End If
                SaveMySettings(.FileName)
            End With

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
            Exit Sub
        End Try

    End Sub

    ''' <summary>
    ''' Updates the Soil Layers whenever the Soil Layer information is changed. Updates the current Coordinates
    ''' </summary>
    Private Sub cmbSoilLayers_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbSoilLayers_To.SelectedIndexChanged, cmbSoilLayers_From.SelectedIndexChanged, _
        cmbSoilLayers_Symbol.SelectedIndexChanged, cmbX.SelectedIndexChanged, cmbY.SelectedIndexChanged, cmbZ.SelectedIndexChanged, lstBoreholes.SelectedIndexChanged
        ' Any failure leaves the previous soil layers and coordinates in place.
        On Error Resume Next
        RefreshSoilLayers()
        RefreshCoordinates()
        picGround.Refresh()
    End Sub

    ''' <summary>
    ''' Updates the Coordinates whenever the Coordinates information is changed
    ''' </summary>
    Private Sub RefreshCoordinates()
        On Error Resume Next
        ' Getting coordinates fails silently, so on failure the label shows the previous
        ' coordinates.
        Coordinates = getCoordinates(lstBoreholes.Text, cmbBorehole_Title.Text, cmbCoordinatesTable.Text, cmbX.Text, cmbY.Text, cmbZ.Text)
        lblCoords.Text = "Coords: X=" & Coordinates.X & ", Y=" & Coordinates.Y & ", Z=" & Coordinates.Z
    End Sub

    ''' <summary>
    ''' Updates the Soil Layers Information 
    ''' </summary>
    Private Sub RefreshSoilLayers()
        On Error Resume Next
        ' Depths are scaled by the current xFactor, which btnImport_Click and a change of depth unit recompute.
        SoilLayers = General.getSoilLayers(lstBoreholes.Text, cmbBorehole_Title.Text, cmbSoilLayers_Table.Text, cmbSoilLayers_From.Text, cmbSoilLayers_To.Text, _
                            cmbSoilLayers_Symbol.Text, xFactor)
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        blnConfirmed = False
        Me.Close()
    End Sub

    Private Sub btnHelp_Click(sender As Object, e As EventArgs) Handles btnHelp.Click, lnkHelp1.LinkClicked, lnkHelp2.LinkClicked, Me.HelpButtonClicked
        On Error Resume Next
        Help.ShowHelp(Me, Application.StartupPath & "\SmartSync.chm")
    End Sub

    ''' <summary>
    ''' Updates the SPT preview whenever the borehole or the test information is changed
    ''' </summary>
    Private Sub RefreshSPT(sender As Object, e As EventArgs) Handles lstBoreholes.SelectedIndexChanged, cmbTest_Depth.SelectedIndexChanged, _
        lstBlows.SelectedIndexChanged, lstPenetrations.SelectedIndexChanged, chkRefusalBlows.CheckedChanged, chkRefusalPenetration.CheckedChanged, btnT_Refresh.Click, _
        lblPreviewSPT.LinkClicked
        txtRefusalBlows.Enabled = chkRefusalBlows.Checked
        txtRefusalPenetration.Enabled = chkRefusalPenetration.Checked
        CalculateAllSPT(False)
    End Sub

    ''' <summary>
    ''' Reads the SPT tests of the selected borehole into SPT (depths times xFactor) and shows them in dgTests.
    ''' The checked blow fields are the increments in their order; their penetrations come from the checked
    ''' penetration fields, or from the same field after the separator. N is the sum of the last two
    ''' increments. A refusal (an increment reaching the refusal blows, or a penetration under the refusal
    ''' penetration) counts the refusal blows, and is left out when chkRemoveRefusals is checked.
    ''' </summary>
    ''' <param name="blnRemoveEmpty">True leaves out the depths with no blows</param>
    Private Sub CalculateAllSPT(ByVal blnRemoveEmpty As Boolean)
        SPT = New List(Of stData_SPT)()
        dgTests.Rows.Count = 1
        dgTests.SetData(0, 1, "N")
        Dim nBlows As Integer = lstBlows.CheckedItems.Count
        Dim strFields As String = getSelectedItemsAsString(lstBlows)
        If rbSeparate.Checked Then strFields &= "|" & getSelectedItemsAsString(lstPenetrations)
        Dim Depths As List(Of Single) = getAllDepth_Tests(lstBoreholes.Text, cmbTest_Table.Text, cmbTest_Depth.Text, cmbBorehole_Title.Text)
        If Depths Is Nothing Or nBlows = 0 Then Exit Sub

        For Each Z As Single In Depths
            Dim Values As List(Of String) = getAllSPTblows_AtDepth(cmbTest_Table.Text, cmbTest_Depth.Text, Z, strFields, lstBoreholes.Text, cmbBorehole_Title.Text)
            If Values Is Nothing OrElse Values.Count < nBlows Then Continue For
            Dim Blows As New List(Of Single)
            Dim Penetration As Single = 0
            Dim Refusal As Boolean = False
            For i As Integer = 0 To nBlows - 1
                Dim strBlow As String = Values(i)
                Dim strPenetration As String = ""
                If rbSame.Checked Then
                    strBlow = Split(Values(i), txtSameField_Separator.Text)(0)
                    If Values(i).Contains(txtSameField_Separator.Text) Then strPenetration = Split(Values(i), txtSameField_Separator.Text)(1)
                ElseIf nBlows + i < Values.Count Then
                    strPenetration = Values(nBlows + i)
                End If
                If strBlow.Trim <> "" Then Blows.Add(Val(strBlow))
                Penetration += Val(strPenetration)
                If chkRefusalBlows.Checked And strBlow.Trim <> "" And Val(strBlow) >= Val(txtRefusalBlows.Text) Then Refusal = True
            Next
            If chkRefusalPenetration.Checked And Penetration > 0 And Penetration < Val(txtRefusalPenetration.Text) Then Refusal = True

            If blnRemoveEmpty And Blows.Count = 0 Then Continue For
            If Refusal And chkRemoveRefusals.Checked Then Continue For
            Dim N As Single = If(Refusal, Val(txtRefusalBlows.Text), Blows.Skip(Math.Max(0, Blows.Count - 2)).Sum())

            SPT.Add(New stData_SPT With {.Depth = Z * xFactor, .N60 = N})
            dgTests.Rows.Add()
            dgTests.Rows(dgTests.Rows.Count - 1).Item(0) = Z
            dgTests.Rows(dgTests.Rows.Count - 1).Item(1) = N
        Next
    End Sub

    ''' <summary>
    ''' The checked items in list order, separated by "|"
    ''' </summary>
    Private Function getSelectedItemsAsString(ByVal lst As CheckedListBox) As String
        Return String.Join("|", lst.CheckedItems.Cast(Of Object)())
    End Function

End Class
