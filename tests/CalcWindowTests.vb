Imports C1.Win.C1Chart
Imports C1.Win.C1FlexGrid
Imports FenneTix

Public Class CalcWindowTests

    Private Shared Function Open() As frmLiquefaction
        Dim f As New frmLiquefaction
        f.Show()
        Application.DoEvents()
        CurrentProject.JobTitle = "Test"
        Return f
    End Function

    ' The profile of EngineTests, typed into the window: 3 m sand over 5 m sand over 4 m clay (a clay
    ' is never checked), water at 2 m, SPT 8 / 10 / 12 at 1.5 / 5 / 9 m, ER 60 %, Liao & Whitman CN.
    Friend Shared Sub TypeProfile(f As frmLiquefaction)
        f.txtGWT.Text = "2" : f.txtER.Text = "60" : f.cmbCn.SelectedIndex = 0
        Dim soil = f.dgSoil
        soil.Rows.Count = 4
        Dim layers = {({3, "sand", 18, 5, 0.2, True, 0}), ({5, "sand", 19, 5, 0.2, True, 0}), ({4, "clay", 17, 80, 0.002, True, 40})}
        For i = 0 To 2
            For c = 0 To 6
                soil(i + 1, c) = layers(i)(c)
            Next
        Next
        f.dgFieldTest.Rows.Count = 4
        For Each p In {({1, 1.5, 8}), ({2, 5, 10}), ({3, 9, 12})}
            f.dgFieldTest(p(0), 0) = p(1) : f.dgFieldTest(p(0), 1) = p(2)
        Next
    End Sub

    Private Shared Function Key(id As Integer) As String
        Return StringTable.GetText(id)
    End Function

    <Fact>
    Public Sub SeismicInputAndCalculateFillTheResultTablesAndCharts()
        Dim f = Open()
        TypeProfile(f)
        Dim asked = FilesTests.Answering(Sub() f.btnSeismicInfo.PerformClick(), "No", other:=
                              Sub(d)
                                  d.Controls.Find("Magnitude M", True)(0).Text = "7.5"
                                  d.Controls.Find("PGA (g)", True)(0).Text = "0.3"
                                  d.Controls.Find("Distance to fault R (km)", True)(0).Text = "20"
                                  DirectCast(d.Controls.Find("Gently sloping ground", True)(0), CheckBox).Checked = True
                                  d.Controls.Find("Ground slope S (%)", True)(0).Text = "1"
                                  DirectCast(d.Controls.Find("Simplified CSR (else the user CSR)", True)(0), CheckBox).Checked = True
                                  DirectCast(d.AcceptButton, Button).PerformClick()
                              End Sub)
        Assert.Single(asked)
        Assert.Empty(FilesTests.Answering(Sub() f.btnCalculate.PerformClick(), "No"))
        Assert.Equal(1, f.tabMain.SelectedIndex)

        ' Row 3 is 5 m (rows 0-1 are headers); the hand-checked values are in EngineTests.
        Dim crr = f.dgCRR, post = f.dgPost
        Assert.Equal(5.0, crr(3, Key(13758)))
        Assert.Equal(0.276, crr(3, Key(15358)))
        Assert.Equal(0.12, crr(3, Key(15422)))
        Assert.Equal(0.44, crr(3, Key(15554)))
        Assert.Equal(13.39, post(3, Key(14558)))
        Assert.Equal(13.0, f.dgMovements(1, Key(14862)))
        For c = 13 To 22
            Assert.InRange(CDbl(crr(3, c)), 0.01, 2)
        Next
        ' The clay at 9 m is not checked for liquefaction: its rows carry the mark.
        Assert.Equal(Key(15416), crr(4, Key(15422)))
        Assert.Equal(Key(15416), post(4, Key(14558)))
        For Each ch In {f.chFieldTests, f.chRd, f.chSigmaV, f.chDr, f.chCRR, f.chKsigma, f.chSafetyFactor, f.chPL,
                        f.chGammaMax, f.chVerticalStrain, f.chVD, f.chLDI, f.chSr, f.chDrySand}
            Assert.True(ch.ChartGroups(0).ChartData(0).X.Length > 0, ch.Name)
        Next
        Assert.Equal(13.0, f.chCompare.ChartGroups(0).ChartData(0).X(0))
        Dim slopeBar = f.chCompare.ChartGroups(0).ChartData(2)
        Assert.Equal(f.dgMovements(3, Key(14862)), slopeBar.X(0))

        ' At a 5 % slope the slope estimate does not apply: the table says so and its bar is gone.
        FilesTests.Answering(Sub() f.btnSeismicInfo.PerformClick(), "No", other:=
                              Sub(d)
                                  d.Controls.Find("Ground slope S (%)", True)(0).Text = "5"
                                  DirectCast(d.AcceptButton, Button).PerformClick()
                              End Sub)
        FilesTests.Answering(Sub() f.btnCalculate.PerformClick(), "No")
        Assert.Equal(Key(16174), f.dgMovements(3, Key(14862)))
        Assert.Equal(0.0, CDbl(slopeBar.X(0)))
        f.Hide()
    End Sub

    <Fact>
    Public Sub CalculateStopsOnInputThatValidateInputRefuses()
        Dim f = Open()
        TypeProfile(f)
        f.txtER.Text = "100"
        Assert.Equal({cCommon.RM.GetString("msg_CheckEmbankmentRatio")}, FilesTests.Answering(Sub() f.btnCalculate.PerformClick(), "No"))
        f.txtER.Text = "60"
        f.dgFieldTest.Rows.Count = 1
        Assert.Equal({cCommon.RM.GetString("msg_NoFieldTest")}, FilesTests.Answering(Sub() f.btnCalculate.PerformClick(), "No"))
        Assert.Equal(0, f.tabMain.SelectedIndex)
        Assert.Equal(2, f.dgCRR.Rows.Count)
        Assert.False(f.btnResults2.Enabled)
        f.Hide()
    End Sub

    ' Imperial saved in the preferences; the metric example, opened from Tools > Example (its unit system,
    ' then the file, which is calculated as it opens), then Options cancelled, is calculated again.
    ' The example leaves metric stored, as the other tests expect.
    <Fact>
    Public Sub AnExampleInTheOtherUnitSystemCalculatesTheSameTwice()
        Dim f = Open()
        FilesTests.Answering(Sub() f.mnuPreferences.PerformClick(), other:=Sub(d)
                                                                             DirectCast(d, frmOptions).rbImperial.Checked = True
                                                                             DirectCast(d, frmOptions).btnSave.PerformClick()
                                                                         End Sub)
        f.MetricExampleToolStripMenuItem.PerformClick()
        FilesTests.Answering(Sub() f.mnuPreferences.PerformClick(), other:=Sub(d) DirectCast(d, frmOptions).btnCancel.PerformClick())
        Dim sigmaV = Function() Enumerable.Range(2, f.dgCRR.Rows.Count - 2).Select(Function(r) f.dgCRR(r, Key(13764))).ToList()
        Dim first = sigmaV()
        Assert.NotEmpty(first)
        FilesTests.Answering(Sub() f.btnCalculate.PerformClick(), "No")
        Assert.Equal(first, sigmaV())
        f.Hide()
    End Sub
End Class
