Imports DalroVo
Imports DalroVo.SmartSync
Imports Mono.Data.Sqlite

''' <summary>
''' Each test sets up its dialog's answer with WhenShown before making the blocking import call,
''' then checks s.Data; the expected depths are feet × 0.3048, rounded to three places.
''' </summary>
Public Class DalroVoTests

    ' A project in feet: two boreholes with groundwater, coordinates, layers and SPT blows (3 increments).
    Private Const ProjectSql As String =
        "create table PROJECT (PROJECT_NAME text, FEET integer); insert into PROJECT values ('Levee Study', 1);" &
        "create table POINT (POINTID text, GWT double); insert into POINT values ('B-1', 10.5), ('B-2', 6);" &
        "create table COORDS (POINTID text, X double, Y double, Z double); insert into COORDS values ('B-1', 1000.5, 2000, 50), ('B-2', 1100, 2100, 51);" &
        "create table LITHOLOGY (POINTID text, DEPTH double, BOTTOM double, LITH_CODE text);" &
        "insert into LITHOLOGY values ('B-1', 0, 10, 'CL'), ('B-1', 10, 25, 'SP'), ('B-2', 0, 20, 'ML');" &
        "create table SAMPLE (POINTID text, DEPTH double, BLOW1 double, BLOW2 double, BLOW3 double, N60 double, SCAR_DNSTY text);" &
        "insert into SAMPLE values ('B-1', 15, 6, 8, 9, 17, 'dense'), ('B-1', 5.3, 3, 4, 5, 9, 'loose'), ('B-2', 12, 2, 2, 3, 5, 'loose'), ('B-2', 4, 1, 1, 2, 3, 'soft');"

    ' key: the name of the borehole field.
    Friend Shared Function MakeProject(Optional key As String = "POINTID") As String
        ' A fresh temp file for each call keeps the tests apart; opening the connection creates
        ' the file, and it must exist because the project readers open it with FailIfMissing=True.
        Dim file = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".gpj")
        Using cn As New SqliteConnection("Data Source=" & file)
            cn.Open()
            ' Every POINTID becomes the bracketed key, so a name with a space such as BOREHOLE ID
            ' stays a single SQLite identifier.
            Call New SqliteCommand(ProjectSql.Replace("POINTID", "[" & key & "]"), cn).ExecuteNonQuery()
        End Using
        Return file
    End Function

    ' Runs act on the dialog T once it is shown (a modal dialog is driven from a timer); an error closes it.
    Private Shared failure As Exception
    ''' <summary>
    ''' This is called before the import, whose modal dialog blocks; that dialog's message loop
    ''' still delivers the Tick events, so act runs on the UI thread once a form of type T is open.
    ''' </summary>
    Private Shared Sub WhenShown(Of T As Form)(act As Action(Of T))
        ' failure is shared, so it is cleared on each call and read by the test after its import
        ' returns.
        failure = Nothing
        Dim tm As New Timer With {.Interval = 200}
        AddHandler tm.Tick, Sub()
                                Dim f = Application.OpenForms.OfType(Of T)().FirstOrDefault()
                                If f Is Nothing Then Return
                                ' The timer stops before act runs, so a later tick cannot act on
                                ' the same dialog again.
                                tm.Stop()
                                Try
                                    act(f)
                                Catch ex As Exception
                                    ' Closing the dialog lets the blocked import return instead of
                                    ' hanging; the test then fails on Assert.Null(failure).
                                    failure = ex
                                    f.Close()
                                End Try
                            End Sub
        tm.Start()
    End Sub

    Friend Shared Sub Map(f As frmSmartSync)
        f.chkSaveSettings.Checked = False
        f.cmbProj_DepthUnit.Text = "ft"
        f.cmbProj_Table.Text = "PROJECT"
        f.cmbBoreholes_Table.Text = "POINT"
        f.cmbBorehole_GWT.Text = "GWT"
        f.cmbCoordinatesTable.Text = "COORDS"
        f.cmbX.Text = "X" : f.cmbY.Text = "Y" : f.cmbZ.Text = "Z"
        f.cmbSoilLayers_Table.Text = "LITHOLOGY"
        f.cmbSoilLayers_From.Text = "DEPTH" : f.cmbSoilLayers_To.Text = "BOTTOM" : f.cmbSoilLayers_Symbol.Text = "LITH_CODE"
        f.cmbTest_Table.Text = "SAMPLE"
        For Each blow In {"BLOW1", "BLOW2", "BLOW3"}
            ' IndexOf gives -1 for a blow column the list lacks, and SetItemChecked then throws,
            ' which WhenShown records.
            f.lstBlows.SetItemChecked(f.lstBlows.Items.IndexOf(blow), True)
        Next
        f.lstBoreholes.SelectedIndex = 0
    End Sub

    ' The borehole field is the dialog's own default "BOREHOLE ID"; the system writes a decimal comma.
    <Fact>
    Public Sub SmartSyncImportsTheSelectedBoreholeInMetres()
        Dim s As New SmartSync, culture = Threading.Thread.CurrentThread.CurrentCulture
        WhenShown(Of frmSmartSync)(Sub(f)
                                       Map(f)
                                       f.btnImport.PerformClick()
                                   End Sub)
        ' Only the import runs under this culture, whose decimal separator is a comma; Finally
        ' restores the old culture.
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("de-DE")
        Try
            s.Import_SmartSync(enDepthUnits.Meters, MakeProject("BOREHOLE ID"))
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = culture
        End Try
        Assert.Null(failure)
        Assert.True(s.blnConfirmed)
        Assert.Equal("Levee Study", s.Data.ProjectTitle)
        ' The project unit is feet, as picked in Map, even though metres are requested; the values
        ' below come out converted.
        Assert.Equal(enDepthUnits.ft, s.Data.DepthUnit)
        Dim bh = Assert.Single(s.Data.Boreholes)
        Assert.Equal("B-1", bh.Title)
        Assert.True(bh.GWT.Exists)
        ' 10.5 ft × 0.3048 = 3.2004 m, which is 3.2 at three places.
        Assert.Equal(3.2, bh.GWT.Level, 3)
        ' The coordinates stay as text with a decimal point even under the comma culture.
        Assert.Equal({"1000.5", "2000", "50"}, {bh.Coords.X, bh.Coords.Y, bh.Coords.Z})
        ' B-1's layers run 0-10 and 10-25 ft: 10 × 0.3048 = 3.048 and 25 × 0.3048 = 7.62.
        Assert.Equal({0, 3.048, 7.62}, {bh.SoilLayers(0).FromDepth, bh.SoilLayers(0).ToDepth, bh.SoilLayers(1).ToDepth}.Select(Function(d) Math.Round(d, 3)))
        Assert.Equal("SP", bh.SoilLayers(1).Symbol)
        ' N is the sum of the last two increments, at depths in metres.
        Assert.Equal({1.615, 4.572}, bh.SPT.Select(Function(t) Math.Round(t.Depth, 3)))
        ' The 15 ft row (6, 8, 9) is stored before the 5.3 ft row (3, 4, 5), yet 9 = 4 + 5 comes
        ' first, at 5.3 × 0.3048 = 1.615, then 17 = 8 + 9 at 4.572.
        Assert.Equal({9.0!, 17.0!}, bh.SPT.Select(Function(t) t.N60))
    End Sub

    <Fact>
    Public Sub CancelledImportsLeaveTheDataAlone()
        Dim s As New SmartSync
        ' Assert.Same checks that this very list object survives, so a cancelled import may not
        ' even swap in a new empty list.
        Dim before As New List(Of stData_Borehole)
        s.Data.Boreholes = before
        WhenShown(Of frmSmartSync)(Sub(f)
                                       Map(f)
                                       f.btnCancel.PerformClick()
                                   End Sub)
        s.Import_SmartSync(enDepthUnits.Meters, MakeProject())
        Assert.Null(failure)
        WhenShown(Of frmLogPlot)(Sub(f) f.btnCancel.PerformClick())
        s.Import_LogPlot7(enDepthUnits.Meters)
        WhenShown(Of frmGeoSystem)(Sub(f) f.btnCancel.PerformClick())
        s.Import_GeoSystem(enDepthUnits.Meters, MakeProject())
        Assert.False(s.blnConfirmed)
        Assert.Same(before, s.Data.Boreholes)
    End Sub

    <Fact>
    Public Sub MappingSavedThenLoadedRestoresThePickers()
        Dim mapping = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".bmp")
        Dim seen As New List(Of String)
        Dim Pickers = Function(f As frmSmartSync) String.Join(";", f.cmbProj_DepthUnit.Text, f.cmbBoreholes_Table.Text, f.cmbBorehole_GWT.Text, f.cmbX.Text,
                                                            f.cmbSoilLayers_To.Text, f.cmbTest_Table.Text, String.Join(",", f.lstBlows.CheckedItems.Cast(Of String)))
        WhenShown(Of frmSmartSync)(Sub(f)
                                       ' SaveMySettings and LoadMySettings are private instance
                                       ' methods that take the file path, so they are reached by
                                       ' reflection on the shown form.
                                       Dim Settings = Sub(name As String, file As String) GetType(frmSmartSync).GetMethod(name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f, {file})
                                       Map(f)
                                       Settings("SaveMySettings", mapping)
                                       ' seen takes four snapshots: after saving, after changing
                                       ' the pickers, after loading a missing file and after
                                       ' loading the saved one.
                                       seen.Add(Pickers(f))
                                       f.cmbProj_DepthUnit.Text = "m"
                                       f.cmbBoreholes_Table.Text = "COORDS"
                                       f.cmbCoordinatesTable.SelectedIndex = 0
                                       f.cmbSoilLayers_Table.Text = "SAMPLE"
                                       f.cmbTest_Table.Text = "POINT"
                                       seen.Add(Pickers(f))
                                       ' The .missing file is never written, so this load must
                                       ' leave the changed pickers as they are.
                                       Settings("LoadMySettings", mapping & ".missing")
                                       seen.Add(Pickers(f))
                                       Settings("LoadMySettings", mapping)
                                       seen.Add(Pickers(f))
                                       f.btnCancel.PerformClick()
                                   End Sub)
        ' Call lets VB invoke a method on a New expression as a statement.
        Call New SmartSync().Import_SmartSync(enDepthUnits.Meters, MakeProject())
        Assert.Null(failure)
        Assert.Equal("ft;POINT;GWT;X;BOTTOM;SAMPLE;BLOW1,BLOW2,BLOW3", seen(0))
        Assert.NotEqual(seen(0), seen(1))
        Assert.Equal(seen(1), seen(2))
        Assert.Equal(seen(0), seen(3))
    End Sub

    <Fact>
    Public Sub GeoSystemImportsALocationThroughTheGintServer()
        Dim s As New SmartSync
        WhenShown(Of frmGeoSystem)(Sub(f)
                                       ' Index 1 is B-2, as the 6 ft groundwater level asserted
                                       ' below shows.
                                       f.lstBoreholes.SelectedIndex = 1
                                       f.btnImport.PerformClick()
                                   End Sub)
        Assert.True(s.Import_GeoSystem(enDepthUnits.Meters, MakeProject()))
        Assert.Null(failure)
        Dim bh = Assert.Single(s.Data.Boreholes)
        ' The project's FEET is 1, so 6 ft × 0.3048 = 1.829 m.
        Assert.Equal(6 * 0.3048, bh.GWT.Level, 3)
        ' Sorted by depth; layers start at the classified samples.
        Assert.Equal({1.219, 3.658}, bh.SPT.Select(Function(t) Math.Round(t.Depth, 3)))
        ' B-2's rows are stored 12 ft first, then 4 ft; the result gives 4 × 0.3048 = 1.219 m with
        ' 3 first, then 12 × 0.3048 = 3.658 m with 5.
        Assert.Equal({3.0!, 5.0!}, bh.SPT.Select(Function(t) t.N60))
        Assert.Equal(1.219, bh.SoilLayers(0).FromDepth, 3)
        Assert.Equal(3.658, bh.SoilLayers(0).ToDepth, 3)
    End Sub

    ' A LogPlot 7 export: two layers (elevations) and two SPT curve blocks, B12 and then B1.
    Friend Shared Function MakeLogPlot() As String
        ' Layer lines hold a top elevation, a bottom elevation and a lithology, and block lines
        ' hold an elevation and a count, all tab-separated, as the values asserted in
        ' LogPlotExportIsParsedAndImported show.
        Dim file = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".txt")
        IO.File.WriteAllLines(file, {"LogPlot 7 data", "SOIL LAYERS INFORMATION:",
            "100" & vbTab & "97.5" & vbTab & "Silty clay", "Top" & vbTab & "Sand Grain Size (mm)",
            "97.5" & vbTab & "94" & vbTab & "Fine sand", "Top" & vbTab & "Fines Content (Pct)",
            "CURVE BLOCK SPT DATA: B12", "100" & vbTab & "12", "98.5" & vbTab & "15", "Elev" & vbTab & "Fines Content (Pct)",
            "CURVE BLOCK SPT DATA: B1", "50" & vbTab & "40", "48" & vbTab & "30", "Elev" & vbTab & "Fines Content (Pct)"})
        Return file
    End Function

    <Fact>
    Public Sub LogPlotExportIsParsedAndImported()
        Dim file = MakeLogPlot()
        Dim s As New SmartSync
        Dim blocks As String = ""
        WhenShown(Of frmLogPlot)(Sub(f)
                                     General.dataFilename = file
                                     ' The form's private LoadLogPlot, reached by reflection,
                                     ' reads the file named in General.dataFilename and fills
                                     ' cmbCurveBlocks.
                                     GetType(frmLogPlot).GetMethod("LoadLogPlot", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f, Nothing)
                                     blocks = String.Join(",", f.cmbCurveBlocks.Items.Cast(Of String))
                                     ' Index 1 is B1, because blocks are listed in file order, so
                                     ' blocks reads B12,B1 rather than in sorted order.
                                     f.cmbCurveBlocks.SelectedIndex = 1
                                     f.cmbDepthUnit.Text = "ft"
                                     f.btnImport.PerformClick()
                                 End Sub)
        Assert.True(s.Import_LogPlot7(enDepthUnits.Meters))
        Assert.Null(failure)
        Assert.Equal("B12,B1", blocks)
        Dim bh = Assert.Single(s.Data.Boreholes)
        ' Layer depths count down from the top elevation of 100 ft: 2.5 ft = 0.762 m and 6 ft =
        ' 1.829 m.
        Assert.Equal({0, 0.762, 0.762, 1.829}, bh.SoilLayers.SelectMany(Function(l) {l.FromDepth, l.ToDepth}).Select(Function(d) Math.Round(d, 3)))
        Assert.Equal("Fine sand", bh.SoilLayers(1).Lithology)
        Assert.Equal({0, 0.61}, bh.SPT.Select(Function(t) Math.Round(t.Depth, 3)))
        ' B1's depths count from its own first elevation, 50 ft, so 48 gives 2 ft = 0.61 m, with
        ' counts 40 and 30.
        Assert.Equal({40.0!, 30.0!}, bh.SPT.Select(Function(t) t.N60))
    End Sub

End Class
