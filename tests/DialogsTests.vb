Imports System.Reflection
Imports C1.Win.C1Chart
Imports FenneTix

''' <summary>
''' The tests open the main window, drive one of its dialogs through Answer or FilesTests.Answering,
''' and check what reached the window or the stored settings.
''' </summary>
Public Class DialogsTests

    ''' <summary>
    ''' Runs a command of the window; the first window that <paramref name="isDialog"/> picks while it runs is handed
    ''' to <paramref name="answer"/>, which sets and clicks its controls or closes it.
    ''' </summary>
    Private Shared Sub Answer(ByVal isDialog As Func(Of Form, Boolean), ByVal answer As Action(Of Form), ByVal command As Action)
        ' A Windows Forms timer ticks on the UI thread, so it still fires inside the message loop
        ' of a modal window that command opens, and answer runs there.
        Dim t As New Timer With {.Interval = 200}
        AddHandler t.Tick, Sub()
                               ' Only visible forms count, so a hidden window left over from an
                               ' earlier test is not taken for the dialog.
                               Dim w = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(x) x.Visible AndAlso isDialog(x))
                               If w Is Nothing Then Exit Sub
                               t.Stop()
                               answer(w)
                           End Sub
        t.Start()
        command()
        ' The timer is stopped again in case no matching window ever appeared, so it does not keep
        ' polling into later tests.
        t.Stop()
    End Sub

    Private Shared Function MessageText(ByVal w As Form) As String
        Dim text = w.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
        ' Forms without a private msgbox_text field give Nothing, so MessageText also serves as
        ' the test for the message box window.
        Return If(text Is Nothing, Nothing, CStr(text.GetValue(w)))
    End Function

    <Fact>
    Public Sub OptionsSavedAndReadBackChangeWhatTheNextCalculationUses()
        Dim f = WindowTests.Open()
        CurrentProject.JobTitle = "Test"
        CalcWindowTests.TypeProfile(f)
        Dim sigmaAt5 = Function()
                           Assert.Empty(FilesTests.Answering(Sub() f.btnCalculate.PerformClick(), "No"))
                           Return f.dgCRR(3, StringTable.GetText(13764))
                       End Function
        Try
            ' At 5 m, 3 m at 18 plus 2 m at 19 gives 54 + 38 = 92 in metric.
            Assert.Equal(92.0, sigmaAt5())
            FilesTests.Answering(Sub() f.mnuPreferences.PerformClick(), "No", other:=
                                      Sub(w)
                                          Dim d = DirectCast(w, frmOptions)
                                          d.rbImperial.Checked = True
                                          d.btnSave.PerformClick()
                                      End Sub)
            ' Saving Imperial stores "2" under Default.Units; the Finally block puts back "1" and
            ' metric so that later tests run in metric.
            Assert.Equal("2", GetSetting(strProductName, "Settings", "Default.Units"))
            ' 5 ft under 18 pcf: 0.09 (ksf)
            Assert.Equal(0.09, sigmaAt5())
        Finally
            SaveSetting(strProductName, "Settings", "Default.Units", "1")
            Units = UnitSystem.Metric
        End Try
        f.Hide()
    End Sub

    <Fact>
    Public Sub LoadingDialogValuesReachTheLoadingLabel()
        Dim f = WindowTests.Open()
        Answer(Function(w) TypeOf w Is frmLoading,
               Sub(w)
                   Dim d = DirectCast(w, frmLoading)
                   d.chkData.Checked = True
                   d.txtB.Text = "2" : d.txtL.Text = "3" : d.txtP.Text = "1.5"
                   d.btnSave.PerformClick()
               End Sub,
               Sub() f.btnLoading.PerformClick())
        ' The label shows B as Project, L as Location and P as Area.
        Assert.Equal("Project: 2/ Location: 3/ Area: 1.5", f.lblLoading.Text)
        f.Hide()
    End Sub

    <Fact>
    Public Sub CorrectionsDialogHostsTheGroupOfTheTestType()
        Dim f = WindowTests.Open()
        f.rbBPT.Checked = True
        Dim hosted As Control() = Nothing
        Answer(Function(w) TypeOf w Is frmCorrections,
               Sub(w)
                   hosted = w.Controls.Cast(Of Control).ToArray()
                   w.Close()
               End Sub,
               Sub() f.btnCorrections.PerformClick())
        ' With the BPT test type chosen, the dialog holds grpBDT and nothing else.
        Assert.Equal({f.grpBDT}, hosted)
        f.Hide()
    End Sub

    <Fact>
    Public Sub ChartClickOpensTheChartInItsOwnWindow()
        Dim f = WindowTests.Open()
        Dim chart As C1Chart = f.chSafetyFactor, shown As Boolean
        Dim place = chart.Parent
        ' The chart counts as opened when a window other than the main one contains it;
        ' OnMouseDown is protected, so a left click at 5,5 is raised by reflection.
        Answer(Function(w) w IsNot f AndAlso w.Contains(chart),
               Sub(w)
                   shown = chart.Visible
                   w.Close()
               End Sub,
               Sub() GetType(Control).GetMethod("OnMouseDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(chart, {New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0)}))
        Assert.True(shown)
        ' Once its window closes, the chart is back on its original parent.
        Assert.Same(place, chart.Parent)
        f.Hide()
    End Sub

    <Fact>
    Public Sub LanguageChoicePersistsAcrossANewWindow()
        JaldetiaTools.Project.Opener = Sub(target) Return
        Dim f = WindowTests.Open()
        f.SpanishToolStripMenuItem.PerformClick()
        f.Hide()
        Dim g = WindowTests.Open()
        Assert.True(g.SpanishToolStripMenuItem.Checked)
        Assert.False(g.EnglishToolStripMenuItem.Checked)
        ' Clicking English at the end puts the stored language back.
        g.EnglishToolStripMenuItem.PerformClick()
        g.Hide()
    End Sub

    <Fact>
    Public Sub HelpOpensItsPageWithTheSystemOpener()
        Dim opened As String = Nothing
        ' The opener records the target instead of opening it, so the page address can be
        ' compared.
        JaldetiaTools.Project.Opener = Sub(target) opened = target
        Dim f = WindowTests.Open()
        f.tlbHelp.PerformClick()
        Assert.Equal("http://www.dallatix.com/LiqInputData", opened)
        f.Hide()
    End Sub

    <Fact>
    Public Sub LicenceManagerReportsNotLicensed()
        Dim f = WindowTests.Open()
        Dim shown As String = Nothing
        Answer(Function(w) MessageText(w) IsNot Nothing,
               Sub(w)
                   shown = MessageText(w)
                   w.Close()
               End Sub,
               Sub() f.mnuLicenseManager.PerformClick())
        ' The shown HardwareDetector.IsLicensed always returns False, and the test expects the
        ' report to say so.
        Assert.Contains("Licensed: False", shown)
        f.Hide()
    End Sub
End Class
