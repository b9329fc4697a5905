' Imports a tab-delimited LogPlot text export as a single borehole. Browsing loads soil layers
' into one grid and lists curve block names in a combo box. Choosing a block rereads the file to
' fill a second grid with that block's test readings. The depth unit combo relabels the grid
' headers and, on Import, sets a scale factor to metres or feet. Import fills the public lists,
' sets blnConfirmed and closes the form, leaving the results in public fields.
Option Explicit On
Imports System.IO
Imports System.ComponentModel
Imports DalroVo.SmartSync
Public Class frmLogPlot

    ''' <summary>
    ''' True only after Import and False after Cancel; it stays False if the form is closed any
    ''' other way.
    ''' </summary>
    Public blnConfirmed As Boolean
    ''' <summary>
    ''' Decides whether CalculateXfactor converts depths to metres (True) or to feet (False).
    ''' </summary>
    Public MetricOutputUnits As Boolean

    ''' <summary>
    ''' Multiplier from the chosen depth unit to the output unit; it keeps its earlier value, zero
    ''' at first, when the unit text matches no case.
    ''' </summary>
    Private xFactor As Single

    ''' <summary>
    ''' The borehole built on Import refers to these same tmpSPT and tmpLY list objects.
    ''' </summary>
    Public tmpBoreholes As New List(Of stData_Borehole)
    Public tmpSPT As New List(Of stData_SPT)
    Public tmpLY As New List(Of stData_SoilLayer)


    Private Sub btnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Click

        Try

            Dim OFD As New OpenFileDialog
            With OFD
                .Title = "Selecte LogPlot Data File ..."
                .Filter = "LogPlot (*.txt)|*.txt"
                .FileName = ""
                .FilterIndex = 1
                If .ShowDialog() = Windows.Forms.DialogResult.Cancel Then Exit Sub

                ' The path is kept in shared General state because block selection reopens the
                ' file by this name.
                General.dataFilename = .FileName
                General.DatabaseType = enDatabaseType.LogPlot
                lblFilename.Text = General.dataFilename
                LoadLogPlot()


            End With

        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Exclamation)

        End Try

    End Sub

    Private Sub LoadLogPlot()

        ' Row 0 is the header row, so a count of 1 removes all data rows.
        dgLayers.Rows.Count = 1
        dgTests.Rows.Count = 1

        Dim cnt As Integer
        cmbCurveBlocks.Items.Clear()

        Using readFile As New StreamReader(General.dataFilename)
            Dim blnReadHeader As Boolean = True

            Dim data As String
            ' Skips to the soil layers heading; without it the reader reaches the end and loads
            ' nothing.
            While Not readFile.EndOfStream
                data = readFile.ReadLine
                If data.StartsWith("SOIL LAYERS INFORMATION:") Then Exit While
            End While


            ' The first line after the heading is a layer, as is each line after one ending in
            ' "Sand Grain Size (mm)"; other lines are skipped until a "Fines Content (Pct)" line
            ' ends the section.
            While Not readFile.EndOfStream
                data = readFile.ReadLine

                If data.EndsWith("Fines Content (Pct)") Then Exit While

                If blnReadHeader Then

                    blnReadHeader = False
                    cnt += 1
                    dgLayers.Rows.Count += 1
                    dgLayers.Rows(cnt).Item(0) = data.Split(vbTab)(0)
                    dgLayers.Rows(cnt).Item(1) = data.Split(vbTab)(1)
                    ' Thickness is the absolute difference of top and base, e.g. 10 and 8 give 2.
                    dgLayers.Rows(cnt).Item(2) = Math.Abs(Val(dgLayers.Rows(cnt).Item(0)) -
                                                          Val(dgLayers.Rows(cnt).Item(1)))
                    dgLayers.Rows(cnt).Item(3) = data.Split(vbTab)(2)

                End If

                If data.EndsWith("Sand Grain Size (mm)") Then blnReadHeader = True

            End While

            ' Each block heading in the rest of the file adds the text after its first colon,
            ' trimmed.
            While Not readFile.EndOfStream
                data = readFile.ReadLine
                If data.StartsWith("CURVE BLOCK SPT DATA:") Then
                    cmbCurveBlocks.Items.Add(data.Split(":")(1).Trim)
                End If
            End While
        End Using


        ' Setting the index raises cmbCurveBlocks_SelectedIndexChanged, which loads the first
        ' block's tests.
        If cmbCurveBlocks.Items.Count > 0 Then cmbCurveBlocks.SelectedIndex = 0

    End Sub

    Private Sub frmLogPlot_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error Resume Next
        dgLayers.Rows(0).Height = 35
        dgTests.Rows(0).Height = 35
        ' Raises cmbDepthUnit_SelectedIndexChanged, which writes the unit into the header labels.
        cmbDepthUnit.SelectedIndex = 0
    End Sub

    Private Sub btnImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImport.Click

        blnConfirmed = True

        ' The factor must be set before any row is scaled below.
        CalculateXfactor()


        Dim tmpBorehole As stData_Borehole
        Dim tmpSoilLayer As New stData_SoilLayer
        Dim tmpTest As New stData_SPT

        ' Rows are read until the first one whose first cell is empty.
        For i = 1 To dgLayers.Rows.Count - 1
            If dgLayers.Rows(i).Item(0) Is Nothing Then Exit For
            tmpSoilLayer = New stData_SoilLayer
            ' Top and base are elevations: they become depths below the top of the first layer, as
            ' the test depths are distances below the first test of the block.
            tmpSoilLayer.FromDepth = Math.Abs(Val(dgLayers.Rows(i).Item(0)) - Val(dgLayers.Rows(1).Item(0))) * xFactor
            tmpSoilLayer.ToDepth = Math.Abs(Val(dgLayers.Rows(i).Item(1)) - Val(dgLayers.Rows(1).Item(0))) * xFactor
            tmpSoilLayer.Lithology = dgLayers.Rows(i).Item(3)
            tmpLY.Add(tmpSoilLayer)
        Next
        For i = 1 To dgTests.Rows.Count - 1
            If dgTests.Rows(i).Item(0) Is Nothing Then Exit For
            tmpTest = New stData_SPT
            ' Column 1 holds the depth below the first test; the N60 value in column 2 is not
            ' scaled.
            tmpTest.Depth = Val(dgTests.Rows(i).Item(1)) * xFactor
            tmpTest.N60 = Val(dgTests.Rows(i).Item(2))
            tmpSPT.Add(tmpTest)
        Next

        tmpBorehole = New stData_Borehole
        tmpBorehole.SPT = tmpSPT
        tmpBorehole.SoilLayers = tmpLY
        tmpBoreholes.Add(tmpBorehole)

        Me.Close()

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        blnConfirmed = False
        Me.Close()
    End Sub

    Private Sub cmbCurveBlocks_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCurveBlocks.SelectedIndexChanged

        Dim cnt As Integer
        ' Clears earlier tests so switching blocks does not append to them.
        dgTests.Rows.Count = 1
        Try
            Using readFile As New StreamReader(General.dataFilename)
                Dim data As String
                While Not readFile.EndOfStream
                    data = readFile.ReadLine
                    ' Tests are read from the first block heading that names the chosen block.
                    If data.StartsWith("CURVE BLOCK SPT DATA:") AndAlso data.Split(":")(1).Trim = cmbCurveBlocks.Text.Trim Then Exit While
                End While

                ' Each line up to the next "Fines Content (Pct)" line is one test: elevation, then
                ' value.
                While Not readFile.EndOfStream

                    data = readFile.ReadLine
                    If data.EndsWith("Fines Content (Pct)") Then Exit While

                    cnt += 1
                    dgTests.Rows.Count += 1
                    dgTests.Rows(cnt).Item(0) = data.Split(vbTab)(0)
                    ' Row 1 is filled first, so its depth is 0; elevations 100 then 98.5 give
                    ' depths 0 and 1.5.
                    dgTests.Rows(cnt).Item(1) = Math.Abs(Val(dgTests.Rows(cnt).Item(0)) - Val(dgTests.Rows(1).Item(0)))
                    dgTests.Rows(cnt).Item(2) = data.Split(vbTab)(1)

                End While
            End Using
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        End Try

    End Sub

    Private Sub cmbDepthUnit_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbDepthUnit.SelectedIndexChanged

        On Error Resume Next
        dgLayers.Rows(0).Item(0) = "Layer Top Elev (" & cmbDepthUnit.Text & ")"
        dgLayers.Rows(0).Item(1) = "Layer Base Elev (" & cmbDepthUnit.Text & ")"
        dgLayers.Rows(0).Item(2) = "Layer Thickness (" & cmbDepthUnit.Text & ")"
        dgTests.Rows(0).Item(0) = "Curve Block Top (" & cmbDepthUnit.Text & ")"
        dgTests.Rows(0).Item(1) = "Test Elev (" & cmbDepthUnit.Text & ")"

    End Sub

    Private Sub CalculateXfactor()

        ' "cm" with feet output gives 0.0328084, so 150 cm becomes about 4.92 ft.
        Select Case cmbDepthUnit.Text
            Case "mm" : If MetricOutputUnits Then xFactor = 0.001 Else xFactor = 1 / 304.8
            Case "cm" : If MetricOutputUnits Then xFactor = 0.01 Else xFactor = 0.0328084
            Case "m" : If MetricOutputUnits Then xFactor = 1 Else xFactor = 3.28084
            Case "in" : If MetricOutputUnits Then xFactor = 0.0254 Else xFactor = 1 / 12
            Case "ft" : If MetricOutputUnits Then xFactor = 0.3048 Else xFactor = 1
            Case "yd" : If MetricOutputUnits Then xFactor = 0.9144 Else xFactor = 3
        End Select

    End Sub

    Private Sub frmLogPlot_HelpButtonClicked(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.HelpButtonClicked
        On Error Resume Next
        ' Opens the help file beside the executable at a fixed topic; any error is ignored.
        Help.ShowHelp(Me, Application.StartupPath & "\SmartSync.chm", HelpNavigator.TopicId, "3152")
    End Sub

End Class
