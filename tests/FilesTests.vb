Imports System.Reflection
Imports ClosedXML.Excel
Imports FenneTix

' The file and table jobs of the main window, through its own handlers. A file dialog is answered with a
' file name and a message box with one of its buttons, as a user would.
Public Class FilesTests

    ''' <summary>
    ''' A shared folder under the temp path, shared by every test in the class; CreateDirectory also
    ''' returns a folder that already exists, so runs reuse it, which is why the tests delete their
    ''' target file before writing.
    ''' </summary>
    Private Shared ReadOnly Dir As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "files-tests")).FullName

    Private Shared Sub Run(f As frmLiquefaction, name As String, ParamArray args() As Object)
        ' Invokes a non-public instance member of the window by name, taking the first one whose
        ' parameter count equals the number of arguments; a name with no such match makes First
        ' throw, failing the test.
        GetType(frmLiquefaction).GetMethods(BindingFlags.NonPublic Or BindingFlags.Instance).First(Function(m) m.Name = name AndAlso m.GetParameters().Length = args.Length).Invoke(f, args)
    End Sub

    ' Runs act: each message box it shows is answered with the button named answer, each file dialog
    ' with fileName, and any other window it opens is handed once to other. Returns the messages shown.
    Friend Shared Function Answering(act As Action, Optional answer As String = "OK", Optional fileName As String = "", Optional other As Action(Of Form) = Nothing) As List(Of String)
        ' The timer is a WinForms timer, so its ticks run on the UI thread every 200 ms; the modal
        ' loops that act opens keep pumping messages, so ticks still arrive while act is blocked
        ' in a dialog. seen keeps a window from being answered twice on later ticks.
        Dim shown As New List(Of String), seen As New HashSet(Of Form), t As New Timer With {.Interval = 200}
        AddHandler t.Tick, Sub()
                               ' The open windows are copied to a list first, because clicking a
                               ' button closes a form and would change Application.OpenForms
                               ' during the loop.
                               For Each w As Form In Application.OpenForms.Cast(Of Form).ToList()
                                   ' A form carrying a private field msgbox_text is taken as a
                                   ' message box, and that field is the text recorded in shown.
                                   Dim text = w.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                                   Dim buttons = w.Controls.OfType(Of Button)()
                                   If text IsNot Nothing Then
                                       ' The first button reading either answer or OK is pressed,
                                       ' so a box with only OK is still closed when answer is Yes.
                                       ' Message boxes are not put in seen, since the click closes
                                       ' them.
                                       shown.Add(text.GetValue(w)) : buttons.First(Function(b) b.Text = answer OrElse b.Text = "OK").PerformClick()
                                   ElseIf w.GetType().Name = "DialogForm" AndAlso seen.Add(w) Then
                                       ' In the file dialog, the editable combo box (DropDown
                                       ' style) is the file name box, and fileName is typed into
                                       ' it.
                                       w.Controls.OfType(Of ComboBox).First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = fileName
                                       ' The Open or Save click is posted rather than made here,
                                       ' so it runs after this tick returns; any box the dialog
                                       ' then shows is answered by a later tick.
                                       w.BeginInvoke(New Action(AddressOf buttons.First(Function(b) b.Text = "Open" OrElse b.Text = "Save").PerformClick))
                                   ElseIf w.Modal AndAlso other IsNot Nothing AndAlso w.GetType().Name <> "DialogForm" AndAlso seen.Add(w) Then
                                       ' Only modal windows that are not file dialogs reach other,
                                       ' each once, posted to the window itself.
                                       w.BeginInvoke(other, w)
                                   End If
                               Next
                           End Sub
        t.Start()
        act()
        ' The timer runs only while act runs; shown lists the messages in the order they appeared.
        t.Stop()
        Return shown
    End Function

    ' The data rows of a grid (the first columns of each), as text.
    Private Shared Function Cells(g As C1.Win.C1FlexGrid.C1FlexGrid, Optional columns As Integer = 9) As String
        ' Reads Rows.Count - 2 rows starting at row 1, so neither the header row 0 nor the grid's
        ' last row is included. Cells are joined by ';' and rows by '|'; with no data rows the
        ' result is the empty string.
        Return String.Join("|", Enumerable.Range(1, g.Rows.Count - 2).Select(Function(r) String.Join(";", Enumerable.Range(0, Math.Min(columns, g.Cols.Count)).Select(Function(c) g(r, c)))))
    End Function

    ' Two sand layers, three SPT tests, the water table at 2 m.
    Private Shared Sub Fill(f As frmLiquefaction)
        ' Set so that the tests can see the title survive a save and open, and be cleared by New.
        CurrentProject.JobTitle = "Files"
        f.txtGWT.Text = "2"
        f.dgSoil.Rows.Count = 3
        ' Columns in order: thickness, soil type text, unit weight, fines content, D50, a flag,
        ' and a last value of 0. The type text is the one the text-import test expects for "sand".
        f.dgSoil(1, 0) = 4 : f.dgSoil(1, 1) = StringTable.GetText(15276) : f.dgSoil(1, 2) = 18 : f.dgSoil(1, 3) = 10 : f.dgSoil(1, 4) = 0.3 : f.dgSoil(1, 5) = True : f.dgSoil(1, 6) = 0
        f.dgSoil(2, 0) = 6 : f.dgSoil(2, 1) = StringTable.GetText(15276) : f.dgSoil(2, 2) = 19 : f.dgSoil(2, 3) = 20 : f.dgSoil(2, 4) = 0.25 : f.dgSoil(2, 5) = False : f.dgSoil(2, 6) = 0
        f.dgFieldTest.Rows.Count = 4
        f.dgFieldTest(1, 0) = 1.5 : f.dgFieldTest(1, 1) = 10
        f.dgFieldTest(2, 0) = 4.5 : f.dgFieldTest(2, 1) = 15
        f.dgFieldTest(3, 0) = 7.5 : f.dgFieldTest(3, 1) = 20
    End Sub

    <Fact>
    Public Sub ASavedProjectComesBackAfterNewAndOpen()
        Dim f = WindowTests.Open()
        Fill(f)
        ' Each option here is changed from its starting state, so that finding it again after the
        ' reopen shows it was saved and read back.
        f.chkCorrections.Checked = False : f.txtER.Text = "70" : f.cmbCn.SelectedIndex = 0
        f.rbBPT.Checked = True : f.rbBDT_Sy.Checked = True : f.cmbBDT_Method.SelectedIndex = 1
        f.btnCRR3.Checked = False : f.chkGI.Checked = True : f.txtGIfrom.Text = "1" : f.txtGIto.Text = "3"
        CurrentProject.SeismicInfo.M = 7.5 : CurrentProject.SeismicInfo.PGA = 0.3
        Dim file = Path.Combine(Dir, "saved.sle")
        IO.File.Delete(file)
        Dim soil = Cells(f.dgSoil), tests = Cells(f.dgFieldTest)
        ' No file name is typed into any dialog here, so the file existing afterwards shows that
        ' Save wrote to the name held in lblFilename.
        f.lblFilename.Text = file
        Answering(Sub() f.mnuSave.PerformClick())
        Assert.True(IO.File.Exists(file))

        ' Yes answers the question that New asks before it empties the input.
        Answering(Sub() f.btnNew.PerformClick(), "Yes")
        Assert.Equal("", Cells(f.dgSoil) & Cells(f.dgFieldTest))
        Assert.True(f.rbSPT.Checked)
        Assert.Equal("", CurrentProject.JobTitle)

        ' The open handler is called directly with the path and a Short -1, so no file dialog
        ' opens.
        Answering(Sub() Run(f, "mnuOpenAll_Click", file, -1S))
        Assert.Equal(soil, Cells(f.dgSoil))
        Assert.Equal(tests, Cells(f.dgFieldTest))
        ' The expected values follow the order of the array; the final "2" is the water level that
        ' Fill set.
        Assert.Equal("False 70 0 True True 1 False True 1 3 2",
                     String.Join(" ", {f.chkCorrections.Checked, f.txtER.Text, f.cmbCn.SelectedIndex, f.rbBPT.Checked, f.rbBDT_Sy.Checked, f.cmbBDT_Method.SelectedIndex,
                                       f.btnCRR3.Checked, f.chkGI.Checked, f.txtGIfrom.Text, f.txtGIto.Text, f.txtGWT.Text}))
        Assert.Equal("Files", CurrentProject.JobTitle)
        ' Label31 carries the seismic summary, so this checks that M and PGA came back with the
        ' project.
        Assert.Contains("M 7.5, PGA 0.3 g", f.Label31.Text)
        Assert.Equal(file, f.lblFilename.Text)
        f.Hide()
    End Sub

    <Fact>
    Public Sub ARecentFileEntryOpensItsProject()
        Dim file = Path.Combine(Dir, "recent.sle")
        ' The project is written through the document class itself, with tab-separated rows, so
        ' the window plays no part in saving it.
        Dim doc As New Liquefaction With {.ProjectFilename = file, .Boreholes = "3" & vbTab & StringTable.GetText(15276) & vbTab & "18", .FieldTests = "2" & vbTab & "12"}
        doc.UserProjectInfo.JobTitle = "Recent"
        doc.Save()
        ' The history entry is added before the window is built, and the test then finds it in the
        ' recent-files menu by its tooltip.
        CurrentProject.AddToHistory(strProductName, file)
        Dim f = WindowTests.Open()
        Dim entry = f.mnuFileHistory.DropDownItems.Cast(Of ToolStripItem).First(Function(i) i.ToolTipText = file)
        Answering(Sub() entry.PerformClick())
        Assert.Equal("3;" & StringTable.GetText(15276) & ";18", Cells(f.dgSoil, 3))
        Assert.Equal("2;12", Cells(f.dgFieldTest))
        f.Hide()
    End Sub

    <Fact>
    Public Sub ATextTableIsImportedIntoTheSoilGrid()
        Dim file = Path.Combine(Dir, "soil.txt")
        ' Holds a title line, a header line, two data rows, a blank line and one more row; the
        ' assertion shows that only the two rows before the blank line arrive, with "sand" and
        ' "clay" turned into the grid's type texts.
        IO.File.WriteAllLines(file, {"Soil layers", "Thickness;Type;Unit weight", "2.5;sand;18", "4;clay;17.5", "", "9;ignored;1"})
        Dim f = WindowTests.Open()
        ' Called directly with the grid and the path, so no file dialog is involved.
        Run(f, "ImportTableAsCSV", f.dgSoil, file)
        Assert.Equal("2.5;" & StringTable.GetText(15276) & ";18|4;" & StringTable.GetText(15252) & ";17.5", Cells(f.dgSoil, 3))
        f.Hide()
    End Sub

    <Fact>
    Public Sub SelectedRowsAreDeletedAndATableIsCleared()
        Dim f = WindowTests.Open()
        Fill(f)
        f.dgSoil.Rows(1).Selected = True
        ' Yes confirms the delete; the grid is left with only the former second layer.
        Answering(Sub() f.btnDelRowSoil.PerformClick(), "Yes")
        Assert.Equal("6;" & StringTable.GetText(15276) & ";19;20;0.25;False;0", Cells(f.dgSoil))
        ' btnClear2 empties the field-test grid after its question is answered Yes.
        Answering(Sub() f.btnClear2.PerformClick(), "Yes")
        Assert.Equal("", Cells(f.dgFieldTest))
        f.Hide()
    End Sub

    <Fact>
    Public Sub ATableIsSavedAsText()
        Dim f = WindowTests.Open()
        Fill(f)
        Dim file = Path.Combine(Dir, "tests.xls")
        IO.File.Delete(file)
        ' Which grid has focus decides the table that is written out.
        f.dgFieldTest.Focus()
        Answering(Sub() f.SaveAsTextFileToolStripMenuItem.PerformClick(), fileName:=file)
        ' Despite the .xls name, the file is comma-separated text: a header line from row 0, then
        ' one line per test.
        Assert.Equal({f.dgFieldTest(0, 0) & "," & f.dgFieldTest(0, 1), "1.5,10", "4.5,15", "7.5,20"}, IO.File.ReadAllLines(file))
        f.Hide()
    End Sub

    <Fact>
    Public Sub AWorkbookIsImportedIntoTheFieldTestGrid()
        Dim file = Path.Combine(Dir, "spt.xlsx")
        Using book As New XLWorkbook()
            Dim sheet = book.AddWorksheet("SPT")
            sheet.Cell(1, 1).Value = "Depth" : sheet.Cell(1, 2).Value = "N"
            sheet.Cell(2, 1).Value = 1.5 : sheet.Cell(2, 2).Value = 8
            ' The fractional count 12.4 shows up in the grid as 12.
            sheet.Cell(3, 1).Value = 3 : sheet.Cell(3, 2).Value = 12.4
            book.SaveAs(file)
        End Using
        Dim f = WindowTests.Open()
        Answering(Sub() f.btnImportExcel.PerformClick(), fileName:=file)
        Assert.Equal("1.5;8|3;12", Cells(f.dgFieldTest))
        f.Hide()
    End Sub

    <Fact>
    Public Sub TheReportIsBuiltWithItsPagesAndSavedAsPDF()
        Dim f = WindowTests.Open()
        Fill(f)
        Dim file = Path.Combine(Dir, "report.pdf")
        IO.File.Delete(file)
        ' Print opens the preview window, which is handed to other; the save dialog of its PDF
        ' button gets the file name, and closing the preview lets the click return.
        Answering(Sub() f.btnPrint.PerformClick(), fileName:=file,
                  other:=Sub(w)
                             DirectCast(w, frmPreview).btnPDF.PerformClick()
                             w.Close()
                         End Sub)
        ' "/Count 5 " in the PDF page tree means the report has five pages.
        Assert.Contains("/Count 5 ", IO.File.ReadAllText(file))
        f.Hide()
    End Sub

    <Fact>
    Public Sub TheSoilProfileIsSavedAsABitmap()
        Dim f = WindowTests.Open()
        ' The water level of 9 m lies inside the single 10 m sand layer.
        f.txtGWT.Text = "9"
        f.dgSoil.Rows.Count = 2
        f.dgSoil(1, 0) = 10 : f.dgSoil(1, 1) = "sand"
        Dim file = Path.Combine(Dir, "layering.bmp")
        Run(f, "SaveBitMap", file)
        Using bmp As New Drawing.Bitmap(file)
            ' A pixel row a quarter of the way down should hold the light yellow (high red and
            ' green, low blue) that WindowTests also expects for a sand layer.
            Assert.Contains(Enumerable.Range(10, 60).Select(Function(x) bmp.GetPixel(x, bmp.Height \ 4)), Function(c) c.R > 240 AndAlso c.G > 240 AndAlso c.B < 180)
        End Using
        f.Hide()
    End Sub

    ' A missing file, and a text file named as a project.
    <Theory, InlineData(Nothing), InlineData("not a project")>
    Public Sub OpeningAMissingOrUnreadableFileShowsTheMessageAndChangesNothing(text As String)
        Dim f = WindowTests.Open()
        Fill(f)
        ' With text Nothing the file does not exist; otherwise it exists but holds plain text.
        Dim soil = Cells(f.dgSoil), file = Path.Combine(Dir, If(text Is Nothing, "missing.sle", "x.sle"))
        If text IsNot Nothing Then IO.File.WriteAllText(file, text)
        Dim shown = Answering(Sub() Run(f, "mnuOpenAll_Click", file, -1S))
        ' Exactly one message is shown: the error constant followed by the path.
        Assert.Equal({ERRMSG_CANT_OPEN_FILE & file}, shown)
        Assert.Equal(soil, Cells(f.dgSoil))
        f.Hide()
    End Sub
End Class
