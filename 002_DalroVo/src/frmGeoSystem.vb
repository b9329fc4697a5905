' Lets the user pick a gINT project, lists its boreholes, shows the chosen borehole's N60 values
' and soil layer depths in two grids, and on import turns those depths into borehole, SPT and soil
' layer records. Each load starts its own gINT application through late-bound COM and opens the
' project named in lblFilename. A Finally then closes the project and quits the application.
' Selecting a list row drives LoadBorehole_Data, and the depth unit combo sets both the grid
' captions and the factor used on import. Results stay in the public fields after the form closes,
' and blnConfirmed tells import from cancel.
Imports DalroVo.SmartSync
Imports System.ComponentModel
Imports C1.Win.C1FlexGrid

Public Class frmGeoSystem
    ''' <summary>
    ''' When set before the form loads, this path is copied into lblFilename and its boreholes are
    ''' listed without browsing.
    ''' </summary>
    Public PDT_Filename As String = ""
    ''' <summary>
    ''' Set to True only by btnImport_Click and to False by btnCancel_Click, so it stays at its
    ''' default if the form is closed another way.
    ''' </summary>
    Public blnConfirmed As Boolean
    ''' <summary>
    ''' Chooses the target unit in CalculateXfactor: meters when True, feet when False.
    ''' </summary>
    Public MetricOutputUnits As Boolean
    ''' <summary>
    ''' Multiplier from the unit shown in cmbDepthUnit to the target unit. It is set only by
    ''' CalculateXfactor and keeps its old value when the combo text matches no case there.
    ''' </summary>
    Dim xFactor As Single

    ''' <summary>
    ''' Filled by btnImport_Click with one borehole, whose SPT and SoilLayers refer to tmpSPT and
    ''' tmpLY themselves rather than to copies.
    ''' </summary>
    Public tmpBoreholes As List(Of stData_Borehole) = New List(Of stData_Borehole)
    Public tmpSPT As List(Of stData_SPT) = New List(Of stData_SPT)
    Public tmpLY As List(Of stData_SoilLayer) = New List(Of stData_SoilLayer)


    ''' <summary>
    ''' The chosen path is also stored in General for the rest of the program, while lblFilename is
    ''' what both loaders read to reopen the project.
    ''' </summary>
    Private Sub btnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Click
        Try
            Dim dlg As New OpenFileDialog
            With dlg
                .Title = "Load an Geotechnical Database (*gpj)"
                .Filter = "GINT Project File (*.gpj)|*.gpj"
                .FileName = ""
                .FilterIndex = 1

                If .ShowDialog = DialogResult.Cancel Then Exit Sub
                General.dataFilename = .FileName

                General.DatabaseType = enDatabaseType.LogPlot
                lblFilename.Text = General.dataFilename

                LoadBoreholes()
            End With
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub


    ''' <summary>
    ''' Fills lstBoreholes with "n) NAME" entries, numbered from 1, so the lstBoreholes handler can
    ''' recover a zero-based position from the text before ")".
    ''' </summary>
    Private Sub LoadBoreholes()
        Try
            Dim objGINT As Object
            ' Late binding: every member used on these objects is resolved at run time, so a
            ' misspelt member only fails when reached.
            objGINT = CreateObject("GINT.GINTApplication", "")

            Dim objPDT As Object = Nothing
            ' The server is quit in the Finally below, also when the project cannot be opened.
            Try
                ' The .ar file is expected beside the executable and is activated before any
                ' project is opened.
                Dim strAR As String = Application.StartupPath + "\GINTWebSEC.ar"
                objGINT.ActivateProject(strAR)

                ' Splits the label text at its last backslash. For example, "C:\Data\site.gpj"
                ' gives folder "C:\Data\" and file "site.gpj".
                Dim strPath As String = lblFilename.Text.Substring(0, lblFilename.Text.LastIndexOf("\") + 1)
                Dim strGPJ As String = lblFilename.Text.Substring(lblFilename.Text.LastIndexOf("\") + 1)
                objPDT = objGINT.OpenProject(strGPJ, strPath, 0, 0, False)

                'set to feet (4) or meter (0)
                If objPDT.FEET <> 0 Then cmbDepthUnit.SelectedIndex = 4 Else cmbDepthUnit.SelectedIndex = 0

                lstBoreholes.Items.Clear()
                Dim objBH As Object
                objBH = objPDT.Locations
                Try
                    'For each BH
                    While objBH.INCLUDE = 0
                        ' Locations is walked as a cursor with MoveNext, and the loop ends once
                        ' INCLUDE is no longer 0.
                        lstBoreholes.Items.Add((lstBoreholes.Items.Count + 1) & ") " & objBH.NAME)
                        objPDT.MoveNext(objBH)
                    End While
                Finally
                    objBH = Nothing
                    objPDT.Release()
                End Try
                ' Setting the index raises SelectedIndexChanged, which loads the first borehole
                ' straight away.
                If lstBoreholes.Items.Count > 0 Then lstBoreholes.SelectedIndex = 0
            Finally
                If objPDT IsNot Nothing Then objGINT.CloseProject(objPDT)
                objPDT = Nothing
                objGINT.Quit()
                objGINT = Nothing
            End Try

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Warning")
        End Try
    End Sub

    ''' <summary>
    ''' strBH is the borehole's zero-based position in list order, passed as text to GetLocation.
    ''' The grids are rebuilt from scratch on every call.
    ''' </summary>
    Private Sub LoadBorehole_Data(ByVal strBH As String)
        Dim objGINT As Object = CreateObject("GINT.GINTApplication", "")
        Dim objPDT As Object = Nothing
        ' The server is quit in the Finally below, also when the project cannot be opened.
        Try
            Dim strAR As String = Application.StartupPath + "\GINTWebSEC.ar"
            objGINT.ActivateProject(strAR)
            Dim strPath As String = lblFilename.Text.Substring(0, lblFilename.Text.LastIndexOf("\") + 1)
            Dim strGPJ As String = lblFilename.Text.Substring(lblFilename.Text.LastIndexOf("\") + 1)
            objPDT = objGINT.OpenProject(strGPJ, strPath, 0, 0, False)

            Dim lstSoil As List(Of Integer) = New List(Of Integer)
            Dim objLYR As Object = objPDT.Locations
            Try
                While objLYR.INCLUDE = 0
                    lstSoil.Add(objLYR.TOP_DPTH)
                    objPDT.MoveNext(objLYR)
                End While
            Finally
                objLYR = Nothing
                objPDT.Release()
            End Try

            Dim objBH As Object
            ' Row 0 of each grid is the caption row that cmbDepthUnit_SelectedIndexChanged writes,
            ' so setting the count to 1 removes only the data rows.
            objBH = objPDT.GetLocation(strBH)

            'clear old data
            dgSPT.Rows.Count = 1
            dgLayers.Rows.Count = 1

            ' Tries the upper-case property name first, then the lower-case one. The raw text kept
            ' in Tag is what btnImport_Click scales, and an empty Tag means no groundwater level.
            Dim strGWT As String = objBH.PROPERTY("GWT", 0)
            If strGWT = "" Then strGWT = objBH.PROPERTY("gwt", 0)
            If strGWT = "" Then
                lblGWT.Text = "GWT: not available"
                lblGWT.Tag = ""
            Else
                lblGWT.Text = "GWT: " & strGWT & cmbDepthUnit.Text
                lblGWT.Tag = strGWT
            End If

            Try
                Try
                    ' Only samples with N60 text become rows. An error here is shown in a message
                    ' box, and the layer step below still runs.
                    For j As Integer = 1 To objBH.Sample_Visits
                        Dim strSPT As String = objBH.PROPERTY("N60", j)
                        If strSPT <> "" Then
                            Dim strDepth As String = objBH.PROPERTY("DEPTH", j)
                            dgSPT.Rows.Add()
                            With dgSPT.Rows(dgSPT.Rows.Count - 1)
                                .Item(0) = getAverageDEPTH(strDepth)
                                .Item(1) = strSPT
                            End With
                        End If
                    Next

                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try

                'Add soil layers
                Dim LayerList As List(Of Double) = New List(Of Double)

                'Add layer tops from the classified samples
                For j As Integer = 1 To objBH.Sample_Visits
                    ' A sample marks a layer top if it has either a density or a soil
                    ' classification entry.
                    If objBH.PROPERTY("SCAR_DNSTY", j) <> "" Or objBH.PROPERTY("ASTM_GI_SOIL_CLASSIFICATION_TEXT", j) <> "" Then
                        Try
                            ' ToNumber gives a String that is converted to Double on Add. Text
                            ' that cannot convert, such as a depth with no leading digits, raises
                            ' InvalidCastException, and that sample is skipped.
                            LayerList.Add(ToNumber(objBH.PROPERTY("DEPTH", j)))
                        Catch ex As InvalidCastException
                            'handle gracefully
                        End Try
                    End If
                Next
                ' Sorting puts the tops in depth order before each row's bottom is taken from the
                ' next top.
                LayerList.Sort()

                'Now add layers to the grid
                For i As Integer = 0 To LayerList.Count - 1
                    ' Tops 0, 2.5 and 6 give rows 0 to 2.5, 2.5 to 6, and 6 with no bottom. Two
                    ' samples at the same depth give a row whose bottom equals its top.
                    dgLayers.Rows.Add()
                    dgLayers.Rows(dgLayers.Rows.Count - 1).Item(0) = CStr(LayerList(i))
                    'add a bottom layer to the previous layer
                    If i > 0 Then dgLayers.Rows(dgLayers.Rows.Count - 2).Item(1) = CStr(LayerList(i))
                Next
            Finally
                objBH.CloseProject()
                objBH = Nothing
            End Try
        Finally
            'ALWAYS WRAP UP
            If objPDT IsNot Nothing Then objGINT.CloseProject(objPDT)
            objPDT = Nothing
            objGINT.Quit()
            objGINT = Nothing
        End Try

        ' The SPT rows follow sample order, so they are sorted by the depth column once the gINT
        ' objects are released.
        dgSPT.Sort(SortFlags.Ascending, 0)   'sort by column

    End Sub

    ''' <summary>
    ''' Keeps leading digits and the first dot, and stops at any other character, including a second
    ''' dot. For example, "12.5 ft" gives "12.5", "1.2.3" gives "1.2", and "-3" gives "".
    ''' </summary>
    Private Function ToNumber(instr As String) As String
        Dim strAns As String = ""
        Dim AddedDot As Boolean = False
        For i = 0 To Len(instr) - 1
            If instr(i) = "." And Not AddedDot Then
                strAns &= (instr(i))
                AddedDot = True
            ElseIf Char.IsDigit(instr(i)) Then
                strAns &= (instr(i))
            Else
                Return strAns
            End If
        Next
        Return strAns
    End Function

    Private Sub lstBoreholes_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstBoreholes.SelectedIndexChanged
        ' "3) B-2" gives "3", minus 1 is 2, so the zero-based position is passed as text. Clearing
        ' the list raises this event with no selection: there is no borehole to load then.
        If lstBoreholes.SelectedIndex < 0 Then Exit Sub
        LoadBorehole_Data(lstBoreholes.Text.Split(")")(0) - 1)
    End Sub

    ''' <summary>
    ''' Apostrophes are removed first. A range then gives the mean of its first two parts: "10'-12'"
    ''' becomes "10-12", which gives 11.
    ''' </summary>
    Private Function getAverageDEPTH(strDEPTH As String) As Single
        strDEPTH = strDEPTH.Replace("'", "")
        If strDEPTH.Contains("-") Then
            Dim tmp1 As Single = strDEPTH.Split("-")(0)
            Dim tmp2 As Single = strDEPTH.Split("-")(1)
            Return (tmp1 + tmp2) / 2
        Else
            ' Val reads the leading number, so "7.5 m" gives 7.5.
            Return Val(strDEPTH)
        End If
    End Function

    ''' <summary>
    ''' Index 0 is chosen before loading, and LoadBoreholes may then change it from the project's
    ''' FEET setting.
    ''' </summary>
    Private Sub frmGeoSystem_Load(sender As Object, e As EventArgs) Handles Me.Load
        cmbDepthUnit.SelectedIndex = 0 '(0="m")
        If PDT_Filename <> "" Then
            lblFilename.Text = PDT_Filename
            LoadBoreholes()
        End If
    End Sub

    ''' <summary>
    ''' Example: with "(in)" the factor is 0.0254 toward meters, or 1/12 (about 0.0833) toward feet.
    ''' </summary>
    Private Sub CalculateXfactor()
        Select Case cmbDepthUnit.Text
            Case "(mm)"
                If MetricOutputUnits Then xFactor = 0.001 Else xFactor = 0.0032808399
            Case "(cm)"
                If MetricOutputUnits Then xFactor = 0.01 Else xFactor = 0.0328084
            Case "(m)"
                If MetricOutputUnits Then xFactor = 1 Else xFactor = 3.28084
            Case "(in)"
                If MetricOutputUnits Then xFactor = 0.0254 Else xFactor = 0.083333336
            Case "(ft)"
                If MetricOutputUnits Then xFactor = 0.3048 Else xFactor = 1
            Case "(yd)"
                If MetricOutputUnits Then xFactor = 0.9144 Else xFactor = 3
        End Select
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        blnConfirmed = False
        Me.Close()
    End Sub

    ''' <summary>
    ''' Layer and SPT rows are read from row 1 until the first row with an empty first cell. Depths
    ''' and the groundwater level are multiplied by xFactor, and N60 is taken unscaled.
    ''' </summary>
    Private Sub btnImport_Click(sender As Object, e As EventArgs) Handles btnImport.Click
        blnConfirmed = True
        CalculateXfactor()

        Dim newBorehole As stData_Borehole
        Dim newLayer As New stData_SoilLayer
        Dim newSPT As New stData_SPT
        'Add each Soil layer
        For j As Integer = 1 To dgLayers.Rows.Count - 1
            If dgLayers.Rows(j).Item(0) Is Nothing Then Exit For

            newLayer = New stData_SoilLayer
            ' The bottom comes from column 1, which LoadBorehole_Data leaves empty for the deepest
            ' layer.
            newLayer.FromDepth = Val(dgLayers.Rows(j).Item(0)) * xFactor
            newLayer.ToDepth = Val(dgLayers.Rows(j).Item(1)) * xFactor
            newLayer.Lithology = dgLayers.Rows(j).Item(2)
            tmpLY.Add(newLayer)
        Next

        'Add each visit
        For j As Integer = 1 To dgSPT.Rows.Count - 1
            If dgSPT.Rows(j).Item(0) Is Nothing Then Exit For

            newSPT = New stData_SPT
            newSPT.Depth = Val(dgSPT.Rows(j).Item(0)) * xFactor
            newSPT.N60 = Val(dgSPT.Rows(j).Item(1))
            tmpSPT.Add(newSPT)
        Next

        'Make borehole now
        newBorehole = New stData_Borehole
        ' Tag holds the groundwater text read from the project, or "" when none was found.
        If lblGWT.Tag = "" Then
            newBorehole.GWT.Exists = False
        Else
            newBorehole.GWT.Exists = True
            newBorehole.GWT.Level = Val(lblGWT.Tag) * xFactor
        End If

        ' Both assignments share the form's lists, so later changes to tmpSPT or tmpLY also appear
        ' in this borehole.
        newBorehole.SPT = Me.tmpSPT
        newBorehole.SoilLayers = Me.tmpLY

        Me.tmpBoreholes.Add(newBorehole)
        Me.Close()
    End Sub

    Private Sub frmGeoSystem_HelpButtonClicked(sender As Object, e As CancelEventArgs) Handles Me.HelpButtonClicked
        On Error Resume Next
        ' Any error from opening the help file is ignored by On Error Resume Next.
        Help.ShowHelp(Me, System.Windows.Forms.Application.StartupPath & "\projectHelp.chm", HelpNavigator.TopicId, "404")
    End Sub

    Private Sub cmbDepthUnit_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbDepthUnit.SelectedIndexChanged
        On Error Resume Next
        ' Keeps the caption rows in line with the chosen unit. The handler also runs when the
        ' index is set from code in the Load handler and in LoadBoreholes.
        Me.dgSPT.SetData(0, 0, "Depth " & cmbDepthUnit.Text & " (Avg.)")
        Me.dgLayers.SetData(0, 0, "Top " & cmbDepthUnit.Text & " (Avg.)")
        Me.dgLayers.SetData(0, 1, "Bottom " & cmbDepthUnit.Text & " (Avg.)")
    End Sub
End Class
