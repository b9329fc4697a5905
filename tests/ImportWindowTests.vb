Imports DalroVo
Imports FenneTix

' The main window's import items, each driven through its dialogs to the input page.
Public Class ImportWindowTests

    ' Answers the windows that a click opens, one step a window in the order they appear (one more fails the test).
    ' A step runs posted to its window, so it may open a further window (a file dialog) that the next step answers.
    Private Shared failure As Exception
    Private Shared Function Answer(ParamArray steps() As Action(Of Form)) As Timer
        failure = Nothing
        Dim handled As New HashSet(Of Form), queue As New Queue(Of Action(Of Form))(steps)
        Dim tm As New Timer With {.Interval = 200}
        AddHandler tm.Tick, Sub()
                               Dim w = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(f) f.Modal AndAlso f.Visible AndAlso Not handled.Contains(f))
                               If w Is Nothing Then Return
                               handled.Add(w)
                               Dim act = If(queue.Count > 0, queue.Dequeue(), Sub(x) Throw New InvalidOperationException("unexpected window"))
                               w.BeginInvoke(Sub()
                                                 Try
                                                     act(w)
                                                 Catch ex As Exception
                                                     failure = ex
                                                     w.Close()
                                                 End Try
                                             End Sub)
                           End Sub
        tm.Start()
        Return tm
    End Function

    ' Mono's file dialog: the name typed into its file name box, then Open.
    Private Shared Function FileName(file As String) As Action(Of Form)
        Return Sub(w)
                  Dim flags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance
                  Dim dialog = w.GetType().GetField("owner", flags).GetValue(w)
                  Dim Part = Function(name As String) GetType(FileDialog).GetField(name, flags).GetValue(dialog)
                  CType(Part("fileNameComboBox"), ComboBox).Text = file
                  CType(Part("openSaveButton"), Button).PerformClick()
              End Sub
    End Function

    ' The questions "add SPT data" and "add all soil layers".
    Private Shared ReadOnly Yes As Action(Of Form) = Sub(w) w.DialogResult = DialogResult.Yes

    Private Shared Sub Click(item As ToolStripItem, ParamArray steps() As Action(Of Form))
        Dim tm = Answer(steps)
        item.PerformClick()
        tm.Stop()
        Assert.Null(failure)
    End Sub

    Private Shared Function Rows(grid As C1.Win.C1FlexGrid.C1FlexGrid, cols As Integer) As String
        Return String.Join("|", Enumerable.Range(1, grid.Rows.Count - 2).Select(Function(r) String.Join(";", Enumerable.Range(0, cols).Select(Function(c) grid.GetDataDisplay(r, grid.Cols(c).Name)))))
    End Function

    <Fact>
    Public Sub GintImportFillsTheInputPageAndACancelledImportLeavesIt()
        Dim mapping = Path.Combine(Application.UserAppDataPath, "gINT.bmp")
        File.Delete(mapping)
        Dim f = WindowTests.Open(), project = DalroVoTests.MakeProject()
        Click(f.mnuImportgINT, FileName(project),
              Sub(w As frmSmartSync)
                  DalroVoTests.Map(w)
                  w.chkSaveSettings.Checked = True
                  w.btnImport.PerformClick()
              End Sub, Yes, Yes)
        Assert.Equal("Levee Study", CurrentProject.JobTitle)
        Assert.Equal("B-1", CurrentProject.Testhole)
        Assert.Equal("3.2004", f.txtGWT.Text)
        Assert.Equal("3.05;Clay;;;" & clsSoilLayer.getDefaultD50(enSoilType.Clay) & ";True|4.57;Clay;;;" & clsSoilLayer.getDefaultD50(enSoilType.Clay) & ";True", Rows(f.dgSoil, 6))
        Assert.Equal("1.62;9|4.57;17", Rows(f.dgFieldTest, 2))

        ' Completed as a user would (unit weight, fines, the lower layer sand), the input calculates.
        For r = 1 To 2
            f.dgSoil(r, 2) = 18 : f.dgSoil(r, 3) = 10
        Next
        f.dgSoil(2, 1) = "Sand"
        Click(f.btnCalculate)
        Assert.Equal(1, f.tabMain.SelectedIndex)
        Assert.Equal(4.57, f.dgCRR(3, StringTable.GetText(13758)))
        ' The clay is not checked for liquefaction, the sand is.
        Assert.Equal(StringTable.GetText(15416), f.dgCRR(2, StringTable.GetText(15422)))
        Assert.NotEqual(StringTable.GetText(15416), f.dgCRR(3, StringTable.GetText(15422)))

        ' The next import starts from the mapping saved by the last; cancelled, it changes nothing.
        Dim restored As String = Nothing, soil = Rows(f.dgSoil, 6), gwt = f.txtGWT.Text
        Click(f.btnImportAccess, FileName(project),
              Sub(w As frmSmartSync)
                  restored = w.cmbSoilLayers_To.Text & ";" & w.cmbBorehole_GWT.Text
                  w.btnCancel.PerformClick()
              End Sub)
        File.Delete(mapping)
        Assert.Equal("BOTTOM;GWT", restored)
        Assert.Equal("1.62;9|4.57;17", Rows(f.dgFieldTest, 2))
        Assert.Equal(soil, Rows(f.dgSoil, 6))
        Assert.Equal(gwt, f.txtGWT.Text)
        f.Hide()
    End Sub

    <Fact>
    Public Sub GeoSystemItemImportsALocationThroughTheGintServerDialog()
        Dim f = WindowTests.Open()
        Click(f.mnuImportGeoSystem,
              Sub(w As frmGeoSystem)
                  w.btnBrowse.PerformClick()
                  w.lstBoreholes.SelectedIndex = 1
                  w.btnImport.PerformClick()
              End Sub, FileName(DalroVoTests.MakeProject()), Yes, Yes)
        Assert.Equal(CSng(6 * 0.3048).ToString(), f.txtGWT.Text)
        Assert.Equal("1.22;3|3.66;5", Rows(f.dgFieldTest, 2))
        Assert.Equal(2.44, CDbl(f.dgSoil(1, 0)))
        ' The location brings no project title: Calculate asks for one.
        Click(f.btnCalculate, Sub(w)
                                  Assert.NotEmpty(w.Controls.Find("Job title", True))
                                  w.Close()
                              End Sub)
        f.Hide()
    End Sub

    <Fact>
    Public Sub LogPlotImportTakesTheLastFileChosenOnly()
        Dim f = WindowTests.Open(), first = DalroVoTests.MakeLogPlot(), layersOnly = first & ".txt"
        File.WriteAllLines(layersOnly, File.ReadAllLines(first).TakeWhile(Function(l) Not l.StartsWith("CURVE BLOCK")))
        Click(f.btnImportLogPlot,
              Sub(w As frmLogPlot)
                  w.btnBrowse.PerformClick()
                  w.btnBrowse.PerformClick()
                  w.cmbDepthUnit.Text = "ft"
                  w.btnImport.PerformClick()
              End Sub, FileName(first), FileName(layersOnly), Yes, Yes)
        Assert.Equal("0.76|1.07", Rows(f.dgSoil, 1))
        Assert.Equal("", Rows(f.dgFieldTest, 2))
        f.Hide()
    End Sub
End Class
