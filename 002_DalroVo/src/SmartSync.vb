' Holds borehole data imported for a project (title, depth unit, boreholes with coordinates,
' groundwater, soil layers and SPT values, plus surface layers) and the entry points that fill it
' through modal import forms. Each import sets output units on its form from the requested depth
' unit, shows the form, then copies the form's boreholes into Data and records blnConfirmed.
' Import_SmartSync first needs a file name, given directly or chosen through OpenDATABASEdialog,
' which also sets dataFilename and DatabaseType.
Imports System.Windows.Forms

Public Class SmartSync
    Public Data As stData
    Public blnConfirmed As Boolean


    Private tmpSPT As New List(Of stData_SPT)
    Private tmpLY As New List(Of stData_SoilLayer)
    Public Structure stSurface
        Public Xmin, Xmax, Ymin, Ymax As Single
        Public SpacingX As Single
        Public SpacingY As Single
        Public Points As List(Of Point3D)


        ''' <summary>
        ''' Points stays Nothing until Init runs, so Init must be called before points are added to
        ''' a surface.
        ''' </summary>
        Public Sub Init()
            Points = New List(Of Point3D)

        End Sub

    End Structure

    Public Structure Point3D
        Public X As Single
        Public Y As Single
        Public Z As Single
    End Structure

    Public Enum enDatabaseType
        gINT = 1
        GAEA = 2
        GeoSystems = 3
        Access = 4
        LogPlot = 5
    End Enum

    Public Enum enDepthUnits
        Meters = 1
        cm = 2
        mm = 3
        Yards = 4
        ft = 5
        inch = 6
    End Enum

    Public Structure stData
        Public ProjectTitle As String
        Public Boreholes As List(Of stData_Borehole)
        Public DepthUnit As enDepthUnits
        Public Layers As List(Of stSRF_Layer)

        ''' <summary>
        ''' Adds to the existing Boreholes list, which the structure does not create itself, so the
        ''' list has to be assigned before the first call.
        ''' </summary>
        Public Sub AddBorehole(ByVal Title As String)
            Dim BH As New stData_Borehole
            BH.Title = Title
            Boreholes.Add(BH)
        End Sub

    End Structure

    Public Structure stSRF_Layer
        Public LayerID, Name, Description As String
        Public Color As System.Drawing.Color
        Public Surfaces As List(Of stSurface)


    End Structure

    Public Structure stData_Borehole
        Public Title As String
        Public TotalDepth As String
        Public GWT As stGWT
        Public Coords As stCoordinates
        Public SoilLayers As List(Of stData_SoilLayer)
        Public SPT As List(Of stData_SPT)

        ''' <summary>
        ''' The Single arguments are stored as text, because the fields of stCoordinates are
        ''' strings.
        ''' </summary>
        Public Sub SetCoordinates(ByVal X As Single, ByVal Y As Single, ByVal Z As Single)
            Coords.X = X
            Coords.Y = Y
            Coords.Z = Z
        End Sub

    End Structure

    Public Structure stCoordinates
        Public X As String
        Public Y As String
        Public Z As String
    End Structure

    Public Structure stGWT
        Public Exists As Boolean
        Public Level As Single
    End Structure

    Public Structure stData_SoilLayer
        Public FromDepth As Single
        Public ToDepth As Single
        Public Lithology As String
        Public Symbol As String
    End Structure

    Public Structure stData_SPT
        Public Depth As Single
        Public N60 As Single
    End Structure


    ''' <summary>
    ''' Returns the form's confirmation flag and also keeps it in blnConfirmed for later reads.
    ''' </summary>
    Public Function Import_LogPlot7(ByVal UnitSystem As enDepthUnits) As Boolean

        Using fForm As New frmLogPlot

            With fForm
                ' Only Meters selects metric output; every other unit, including cm, mm or inch,
                ' falls to the feet branch, so enDepthUnits.cm labels the output " (ft)".
                If UnitSystem = enDepthUnits.Meters Then
                    .MetricOutputUnits = True
                    ' The unit is appended to the label's designer text, and each call uses a new
                    ' form, so the suffix appears once.
                    .lblOutUnit.Text &= " (m)"
                Else
                    .MetricOutputUnits = False
                    .lblOutUnit.Text &= " (ft)"
                End If

                .ShowDialog()


                ' Boreholes are taken from the form only when the user confirmed.
                If .blnConfirmed Then Data.Boreholes = .tmpBoreholes
                blnConfirmed = .blnConfirmed

                Return .blnConfirmed
            End With
        End Using

    End Function

    ''' <summary>Import information to SmartSync database</summary>
    ''' <returns>True for successful importation</returns>
    Public Function Import_GeoSystem(ByVal UnitSystem As enDepthUnits, Optional ByVal strFilename As String = "") As Boolean

        Using fForms As New frmGeoSystem

            With fForms
                If UnitSystem = enDepthUnits.Meters Then
                    .MetricOutputUnits = True
                    .lblOutUnit.Text &= " (m)"
                Else
                    .MetricOutputUnits = False
                    .lblOutUnit.Text &= " (ft)"
                End If
                ' The file name is handed to the form before ShowDialog, so the form can use it
                ' while it is open.
                .PDT_Filename = strFilename
                .ShowDialog()

                If .blnConfirmed Then Data.Boreholes = .tmpBoreholes
                blnConfirmed = .blnConfirmed

                Return .blnConfirmed
            End With
        End Using

    End Function

    ''' <summary>Import information to SmartSync database</summary>
    ''' <param name="UnitSystem">Metric or English units for depth</param>
    ''' <returns>True for successful importation</returns>
    Public Function Import_SmartSync(ByVal UnitSystem As enDepthUnits, _
Optional ByVal strFilename As String = "", Optional ByVal IsVisLog As Boolean = False, Optional ByVal smartFileType As enDatabaseType = enDatabaseType.gINT) As Boolean

        ' A supplied file name skips the dialog, so DatabaseType keeps whatever value it already
        ' had.
        If strFilename <> "" Then
            dataFilename = strFilename
        Else
            ' Return False here is the only way this function reports failure: cancelling the file
            ' dialog ends the import before any form opens.
            If OpenDATABASEdialog(smartFileType) = False Then
                Return False
            End If
        End If


        Using fForm As New frmSmartSync
            With fForm
                .IsVisLog = IsVisLog
                ' Passes True for metric output, matching the unit suffix added to the label on
                ' the next line.
                .LoadGINT(UnitSystem = enDepthUnits.Meters)
                .lblDepthOutputUnit.Text &= IIf(UnitSystem = enDepthUnits.Meters, " (m)", " (ft)")
                .ShowDialog()

                blnConfirmed = .blnConfirmed
                ' The project title is copied even when the user did not confirm, unlike the
                ' boreholes and depth unit below.
                Data.ProjectTitle = .lblProject.Text

                If blnConfirmed Then
                    Data.Boreholes = .Boreholes
                    Data.DepthUnit = .DepthUnit

                End If
                ' After the form closes the result is True whether or not the user confirmed, so
                ' callers check blnConfirmed to know if Data.Boreholes and Data.DepthUnit were
                ' replaced.
                Return True

            End With
        End Using

    End Function


    Private Function OpenDATABASEdialog(ByVal smartFileType As enDatabaseType) As Boolean


        Try
            Using OpenFile As New OpenFileDialog
                ' The result is set True early and cleared only on Cancel; exceptions are reported
                ' by the message box in the Catch block.
                OpenDATABASEdialog = True

                With OpenFile
                    .Title = "Import gINT Database as..."
                    ' FilterIndex is 1-based: 1 is *.smrt, 2 is *.gpj, 3 is all files.
                    .Filter = "Smart Sync Database (*.smrt)|*.smrt;|gINT Database (*.gpj)|*.gpj;|All files|*.*"
                    .FileName = ""
                    ' The filters are not in the order of the enum: gINT preselects the second
                    ' filter (*.gpj), every other type "All files".
                    .FilterIndex = If(smartFileType = enDatabaseType.gINT, 2, 3)

                    If .ShowDialog() = DialogResult.Cancel Then
                        ' Exit Function leaves dataFilename and DatabaseType untouched when the
                        ' user cancels.
                        OpenDATABASEdialog = False
                        Exit Function
                    Else
                        ' After ShowDialog, FilterIndex holds the filter the user last chose,
                        ' which is what the following line reads.
                        dataFilename = .FileName
                        ' The gINT filter records gINT, whatever type was requested; any other
                        ' filter keeps the requested type.
                        DatabaseType = If(.FilterIndex = 2, enDatabaseType.gINT, smartFileType)
                        OpenDATABASEdialog = True

                    End If
                End With
            End Using
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation)
        End Try
    End Function


End Class
