' Fills the form's database pickers and picks default tables and fields. LoadGINT opens the data
' file over OLE DB, lists its tables in every table combo, and prefers conventional table and
' field names when they exist. Choosing a table runs that combo's handler, which refills its field
' combos through FillFieldsListCombo. Selecting the first field then runs that combo's own
' handler, so one table change cascades into the project title, borehole list and coordinates.
' LoadMySettings is called only after these defaults are in place.
Partial Public Class frmSmartSync
    Inherits System.Windows.Forms.Form

    Private Sub frmSmartSync_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' With On Error Resume Next, a failure in any line here is skipped and the remaining
        ' defaults and settings are still applied.
        On Error Resume Next
        ' Setting the index raises cmbProj_DepthUnit_SelectedIndexChanged, which fills the unit
        ' labels and the refusal penetration default.
        cmbProj_DepthUnit.SelectedIndex = 0
        cmbTestType.SelectedIndex = 0
        rbSeparate.Checked = True

        LoadMySettings("")
    End Sub

    Public Sub LoadGINT(ByVal blnMetricOutputUnits As Boolean)
        Try
            MetricOutputUnits = blnMetricOutputUnits

            lblFilename.Text = dataFilename

            ' Open the original database
            'Open database
            Try
                ' The previous connection is closed before it is replaced, so reloading does not
                ' leave the old file open.
                If gINTcnn.State = ConnectionState.Open Then
                    gINTcnn.Close()
                End If
                gINTcnn = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0; Data Source=" + dataFilename)
                gINTcnn.Open()
            Catch ex As Exception
                Try
                    If gINTcnn.State = ConnectionState.Open Then
                        gINTcnn.Close()
                    End If
                    ' When the Jet 4.0 provider cannot open the file, the ACE 12.0 provider is
                    ' tried. If that also fails, only a message is shown and the method goes on to
                    ' list tables.
                    gINTcnn = New OleDb.OleDbConnection("Provider=Microsoft.ACE.OLEDB.12.0; Data Source=" + dataFilename)
                    gINTcnn.Open()
                Catch ex2 As Exception
                    MsgBox("Errore nella connessione al database: " & ex2.Message, MsgBoxStyle.Exclamation, "Errore!")
                End Try
            End Try

            ' Carica le liste delle diverde tabelle
            cmbProj_Table.Items.Clear()
            cmbBoreholes_Table.Items.Clear()
            cmbSoilLayers_Table.Items.Clear()
            cmbTest_Table.Items.Clear()
            cmbCoordinatesTable.Items.Clear()
            ' The sentinel sits at index 0, so real tables start at index 1.
            ' cmbCoordinatesTable_SelectedIndexChanged depends on this offset.
            cmbCoordinatesTable.Items.Add("<Not in Project Table>")
            For Each t As String In getTablesList()
                cmbProj_Table.Items.Add(t)
                cmbBoreholes_Table.Items.Add(t)
                cmbSoilLayers_Table.Items.Add(t)
                cmbTest_Table.Items.Add(t)
                cmbCoordinatesTable.Items.Add(t)
            Next

            ' Setting Text to an existing item selects it and raises the table handler, which
            ' fills that table's field combos. If there are no tables, SelectedIndex = 0 throws,
            ' the outer Catch shows the message, and the remaining defaults are skipped.
            If cmbProj_Table.Items.Contains("GINT_PROJ") Then
                cmbProj_Table.Text = "GINT_PROJ"
            Else
                cmbProj_Table.SelectedIndex = 0
            End If

            If cmbBoreholes_Table.Items.Contains("GINT_BORE") Then
                cmbBoreholes_Table.Text = "GINT_BORE"
            Else
                cmbBoreholes_Table.SelectedIndex = 0
            End If

            If cmbSoilLayers_Table.Items.Contains("GINT_GEOL") Then
                cmbSoilLayers_Table.Text = "GINT_GEOL"
            Else
                cmbSoilLayers_Table.SelectedIndex = 0
            End If

            If cmbTest_Table.Items.Contains("GINT_CPTD") Then
                cmbTest_Table.Text = "GINT_CPTD"
            Else
                cmbTest_Table.SelectedIndex = 0
            End If

            ' These field combos were already filled by the table handlers triggered above, so
            ' each check sees the fields of the selected table.
            If cmbBorehole_Title.Items.Contains("BOREHOLE ID") Then
                cmbBorehole_Title.Text = "BOREHOLE ID"
            Else
                cmbBorehole_Title.SelectedIndex = 0
            End If

            ' This runs after cmbSoilLayers_Table_SelectedIndexChanged has preferred SYMBOL, so
            ' LITH_CODE wins when both exist.
            If cmbSoilLayers_Symbol.Items.Contains("LITH_CODE") Then
                cmbSoilLayers_Symbol.Text = "LITH_CODE"
            Else
                cmbSoilLayers_Symbol.SelectedIndex = 0
            End If
            If cmbSoilLayers_From.Items.Contains("DEPTH") Then
                cmbSoilLayers_From.Text = "DEPTH"
            Else
                cmbSoilLayers_From.SelectedIndex = 0
            End If
            If cmbSoilLayers_To.Items.Contains("LAY_BOT_DEPTH") Then
                cmbSoilLayers_To.Text = "LAY_BOT_DEPTH"
            Else
                cmbSoilLayers_To.SelectedIndex = 0
            End If

            If cmbTest_Depth.Items.Contains("DEPTH") Then
                cmbTest_Depth.Text = "DEPTH"
            Else
                cmbTest_Depth.SelectedIndex = 0
            End If

            ' The sentinel guarantees at least one item, so the default is no coordinate table.
            If cmbCoordinatesTable.Items.Count > 0 Then
                cmbCoordinatesTable.SelectedIndex = 0
            End If

            LoadMySettings("")

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Errore!")
        End Try
    End Sub

    Private Sub cmbProj_DepthUnit_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbProj_DepthUnit.SelectedIndexChanged
        ' The same bracketed unit text is copied to every unit label and to the grid header below.
        lblDU1.Text = "[" & cmbProj_DepthUnit.Text & "]"
        lblDU2.Text = lblDU1.Text
        lblDU3.Text = lblDU1.Text
        lblDU4.Text = lblDU1.Text
        lblDU5.Text = lblDU1.Text
        lblDU6.Text = lblDU1.Text
        lblDU7.Text = lblDU1.Text
        dgTests.SetData(0, 0, "Probe Spacing " + lblDU1.Text)

        CalculateXfactor()

        ' Each default is the same penetration length in its own unit: 8 ft × 12 = 96 in, and 2.4
        ' m = 240 cm = 2400 mm. Any unit not listed leaves the field unchanged.
        Select Case cmbProj_DepthUnit.Text
            Case enVisLogUnits.Inches : txtRefusalPenetration.Text = "96"
            Case enVisLogUnits.Feet : txtRefusalPenetration.Text = "8"
            Case enVisLogUnits.Centimeter : txtRefusalPenetration.Text = "240"
            Case enVisLogUnits.Meters : txtRefusalPenetration.Text = "2.4"
            Case enVisLogUnits.Millimeters : txtRefusalPenetration.Text = "2400"
            Case "<unit 6>" : txtRefusalPenetration.Text = "<refusal 6>"
        End Select
    End Sub

    Private Sub cmbProj_Table_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbProj_Table.SelectedIndexChanged
        Debug.Print(cmbProj_Table.Text)
        FillFieldsListCombo(cmbProj_Table.Text, cmbProj_Title)
        ' Both checks run in order, so PROJECT_NAME wins over PROJECT_TITLE when the table has
        ' both. Setting Text raises cmbProj_Title_SelectedIndexChanged, which refreshes
        ' lblProject.
        If cmbProj_Title.Items.Contains("PROJECT_TITLE") Then cmbProj_Title.Text = "PROJECT_TITLE"
        If cmbProj_Title.Items.Contains("PROJECT_NAME") Then cmbProj_Title.Text = "PROJECT_NAME"
    End Sub

    ''' <summary>
    ''' cmb is taken as Object and used late-bound, so the same code fills both combo boxes and list
    ''' boxes. Clearing happens before the Nothing check, so a table without fields leaves the
    ''' control empty.
    ''' </summary>
    Private Sub FillFieldsListCombo(ByVal strTableName As String, ByVal cmb As Object, Optional ByVal IsBlowsPenetrationsList As Boolean = False)
        Dim aryFields As List(Of String) = getFieldsList(strTableName, btnShowNames.Checked)
        cmb.Items.Clear()
        If aryFields Is Nothing Then
            Exit Sub
        End If

        For Each f As String In aryFields
            If IsBlowsPenetrationsList Then
                ' The comparison ignores case, and it keeps the BLOWS, BOREHOLE ID and DEPTH
                ' columns out of the blow and penetration lists.
                If (f.ToUpper <> "BLOWS") And (f.ToUpper <> "BOREHOLE ID") And (f.ToUpper <> "DEPTH") Then
                    cmb.Items.Add(f)
                End If
            Else
                cmb.Items.Add(f)
            End If
        Next

        If cmb.Items.Count > 0 Then
            ' Selecting the first item raises the target control's own SelectedIndexChanged, which
            ' continues the cascade.
            cmb.SelectedIndex = 0
        End If
    End Sub

    Private Sub cmbBoreholes_Table_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbBoreholes_Table.SelectedIndexChanged
        Try
            ' Filling the title combo selects its first field, which reloads lstBoreholes through
            ' cmbBorehole_Title_SelectedIndexChanged.
            FillFieldsListCombo(cmbBoreholes_Table.Text, cmbBorehole_Title)

            FillFieldsListCombo(cmbBoreholes_Table.Text, cmbBorehole_GWT)
            ' The sentinel is added after the fields and then selected, so by default no
            ' groundwater field is used.
            cmbBorehole_GWT.Items.Add("<Not in Project Table>")
            cmbBorehole_GWT.SelectedIndex = cmbBorehole_GWT.Items.Count - 1

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub

    Private Sub cmbCoordinatesTable_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCoordinatesTable.SelectedIndexChanged
        ' Index 0 is "<Not in Project Table>": no coordinate fields then.
        If cmbCoordinatesTable.SelectedIndex < 1 Then
            cmbX.Items.Clear()
            cmbY.Items.Clear()
            cmbZ.Items.Clear()
        Else
            FillFieldsListCombo(cmbCoordinatesTable.Text, cmbX)
            FillFieldsListCombo(cmbCoordinatesTable.Text, cmbY)
            FillFieldsListCombo(cmbCoordinatesTable.Text, cmbZ)
        End If
        ' Coordinates are refreshed even when the lists were just cleared, so the display follows
        ' the choice of no table.
        RefreshCoordinates()
    End Sub

    Private Sub cmbSoilLayers_Table_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbSoilLayers_Table.SelectedIndexChanged
        FillFieldsListCombo(cmbSoilLayers_Table.Text, cmbSoilLayers_From)
        ' DoEvents lets pending window messages, such as repaints and the From combo's selection
        ' handling, run before the next fill.
        Application.DoEvents()
        FillFieldsListCombo(cmbSoilLayers_Table.Text, cmbSoilLayers_To)

        FillFieldsListCombo(cmbSoilLayers_Table.Text, cmbSoilLayers_Symbol)
        ' Here SYMBOL is the preferred field. During LoadGINT this default is later replaced by
        ' LITH_CODE when that field exists.
        If cmbSoilLayers_Symbol.Items.Contains("SYMBOL") Then cmbSoilLayers_Symbol.Text = "SYMBOL"
    End Sub

    Private Sub cmbTest_Table_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbTest_Table.SelectedIndexChanged
        FillFieldsListCombo(cmbTest_Table.Text, cmbTest_Depth)
        Application.DoEvents()
        ' Preferring DEPTH here repeats the choice LoadGINT makes, so a later change of table
        ' keeps the same default.
        If cmbTest_Depth.Items.Contains("DEPTH") Then cmbTest_Depth.Text = "DEPTH"

        ' The blow and penetration lists both get the table's fields, minus the excluded columns.
        ' Both lists always show the same candidates.
        FillFieldsListCombo(cmbTest_Table.Text, lstBlows, True)
        FillFieldsListCombo(cmbTest_Table.Text, lstPenetrations, True)
    End Sub

    Private Sub rbSeparate_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbSeparate.CheckedChanged
        lstBlows.Visible = True
        ' In separate mode both lists are shown. In same-field mode only the taller blows list
        ' remains, and its entries are split by the separator textbox.
        lstPenetrations.Visible = rbSeparate.Checked
        lblPenetration_Label.Visible = rbSeparate.Checked
        lblSameFields_LABEL.Visible = Not rbSeparate.Checked
        txtSameField_Separator.Visible = Not rbSeparate.Checked

        If rbSeparate.Checked Then
            lstBlows.Height = 64
            lblBlowsFields_LABEL.Text = "List the Blow Fields:"
        Else
            lstBlows.Height = 100
            lblBlowsFields_LABEL.Text = "List all the  Blow Fields separated by a ""-"" (the order is important!!!)          "
        End If
    End Sub

    Private Sub rbSame_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbSame.CheckedChanged
        ' This handler and rbSeparate_CheckedChanged both fire when the radio selection switches,
        ' and they agree on which list is visible.
        lstBlows.Visible = rbSame.Checked
        lstPenetrations.Visible = Not rbSame.Checked
    End Sub

    Private Sub cmbProj_Title_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbProj_Title.SelectedIndexChanged
        lblProject.Text = getProjectTitle(cmbProj_Table.Text, cmbProj_Title.Text)
    End Sub

    Private Sub cmbBorehole_Title_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbBorehole_Title.SelectedIndexChanged
        lstBoreholes.Items.Clear()

        ' Boreholes are read from the borehole table using the chosen title field, so changing
        ' either combo rebuilds the list from scratch.
        Dim aryBoreholes As List(Of String) = getBoreholesList(cmbBoreholes_Table.Text, cmbBorehole_Title.Text)
        For Each b As String In aryBoreholes
            lstBoreholes.Items.Add(b)
        Next
        ' The first borehole is selected so that a list that is not empty always has a current
        ' selection.
        If lstBoreholes.Items.Count > 0 Then lstBoreholes.SelectedIndex = 0
    End Sub

End Class
