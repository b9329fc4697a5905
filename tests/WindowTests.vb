Imports System.Drawing
Imports C1.Win.C1Chart
Imports C1.Win.C1FlexGrid
Imports FenneTix

' Forms and GDI+ under Mono are not safe across threads: the test classes run one after another.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Class WindowTests

    Friend Shared Function Open() As frmLiquefaction
        Dim f As New frmLiquefaction
        ' DoEvents handles the messages waiting after Show, so the grids and chart are ready
        ' before a test uses them. The tests Hide the window at the end rather than closing it.
        f.Show()
        Application.DoEvents()
        Return f
    End Function

    <Fact>
    Public Sub OpensOnTheInputPageWithItsGridsAndCRRButtons()
        Dim f = Open()
        Assert.Equal(0, f.tabMain.SelectedIndex)
        Assert.True(f.dgSoil.Visible)
        Assert.True(f.dgFieldTest.Visible)
        Dim crr = f.tlbCRR.Items.Cast(Of ToolStripButton).ToList()
        ' There are ten CRR method buttons, and all of them start checked.
        Assert.Equal(10, crr.Count)
        Assert.All(crr, Sub(b) Assert.True(b.Checked))
        f.Hide()
    End Sub

    <Fact>
    Public Sub RowsOfTheInputGridsReachTheSoilProfileAndTheFieldTestChart()
        Dim f = Open()
        ' A water level of 20 m lies below the whole 10 m profile.
        f.txtGWT.Text = "20"
        Dim soil = f.dgSoil, tests = f.dgFieldTest
        soil.Rows.Count = 3
        soil(1, 0) = 4 : soil(1, 1) = "sand"
        soil(2, 0) = 6 : soil(2, 1) = "clay"
        ' Entering the soil type fills column 4 with that type's default D50.
        Assert.Equal(clsSoilLayer.getDefaultD50(enSoilType.Sand), CSng(soil(1, 4)))
        tests.Rows.Count = 3
        tests(1, 0) = 2 : tests(1, 1) = 10
        tests(2, 0) = 5 : tests(2, 1) = 20
        ' Lets the grid edits reach the chart and the profile picture before they are read.
        Application.DoEvents()

        Dim series = f.chSPT.ChartGroups(0).ChartData(0)
        Assert.Equal({2.0, 5.0}, Enumerable.Range(0, series.Y.Length).Select(Function(i) CDbl(series.Y(i))))
        Assert.Equal({10.0, 20.0}, Enumerable.Range(0, series.X.Length).Select(Function(i) CDbl(series.X(i))))

        ' Layer 1 (4 of 10 m, sand) is yellow and layer 2 (clay) orange, 40 px below the top.
        Dim pic = f.picSoil, bmp As New Bitmap(pic.Width, pic.Height)
        pic.DrawToBitmap(bmp, New Rectangle(0, 0, pic.Width, pic.Height))
        Dim scale As Single = pic.Height / 11.0!
        Dim row = Function(depth As Single) Enumerable.Range(10, 60).Select(Function(x) bmp.GetPixel(x, CInt(40 + depth * scale))).ToList()
        Assert.Contains(row(2), Function(c) c.R > 240 AndAlso c.G > 240 AndAlso c.B < 180)
        ' The orange test takes green between 200 and 235, while the yellow test above takes green
        ' over 240.
        Assert.Contains(row(7), Function(c) c.R > 240 AndAlso c.G > 200 AndAlso c.G < 235 AndAlso c.B < 180)

        ' A fines content typed and then cleared again, as a user does in the cell.
        Dim view As DataGridView = soil
        ' Each value is typed through the cell's editing control, so the grid's edit handling runs
        ' just as it does for a user.
        For Each typed In {"60", ""}
            view.CurrentCell = view.Rows(1).Cells(3)
            view.BeginEdit(True) : view.EditingControl.Text = typed : view.EndEdit()
        Next
        ' A fines content that is cleared leaves the cell as Nothing, not an empty string or zero.
        Assert.Null(soil(1, 3))
        f.Hide()
    End Sub
End Class
