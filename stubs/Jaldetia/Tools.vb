' Stand-in for the maker's shared libraries: export dialog, about box, seismic input, Excel import, PDF.
Imports System.IO

Namespace JaldetiaTools
    Partial Public Class Project
        Public Enum enExportObject
            Table
            Chart
        End Enum

        Public SeismicInfo As stSeismicInfo
        Public ReadOnly Export As New ExportList
        Public ReadOnly About As New AboutInfo

        Public Sub ShowAbout(ByVal product As String, ByVal version As String, ByVal copyright As String)
            MsgBox(product & vbNewLine & "Version " & version & vbNewLine & copyright & vbNewLine & About.CompanyName, MsgBoxStyle.Information, "About " & product)
        End Sub

        ''' <summary>
        ''' Edits the seismic input in a dialog; True when the user confirms.
        ''' </summary>
        Public Function EditSeismicInfo(ByRef IsGentlySloped As Boolean, ByRef Slope As Single, ByRef H As Single, ByRef L As Single, ByRef M As Single, ByRef PGA As Single,
                                        ByRef IgnoreBelow2H As Boolean, ByRef IgnoreBelowDepth_Lateral As Boolean, ByRef IgnoreBelowDepth_Settlement As Boolean,
                                        ByRef Lateral_IgnoreDepth As Single, ByRef Settlement_IgnoreDepth As Single, ByRef CustomCSR As String,
                                        ByRef Custom_PGA As Single, ByRef UseConstantPGA As Boolean, ByRef UseSimplifiedCSR As Boolean,
                                        ByRef DistanceToFault As Single, ByRef ResidualPhi As Single, ByRef IgnoreFoS As Boolean, ByRef IgnoreFoS_Limit As Single,
                                        ByVal isMetric As Boolean) As Boolean
            Dim u As String = If(isMetric, " (m)", " (ft)")
            Dim names() As String = {"Gently sloping ground", "Ground slope S (%)", "Free face height H" & u, "Distance to free face L" & u, "Magnitude M", "PGA (g)",
                                     "Ignore below 2H", "Lateral spread: ignore below depth", "Settlement: ignore below depth", "Lateral spread: ignore depth" & u,
                                     "Settlement: ignore depth" & u, "User CSR (depth,CSR|...)", "Constant PGA (g)", "Use the constant PGA", "Simplified CSR (else the user CSR)",
                                     "Distance to fault R (km)", "Residual friction angle (deg)", "Ignore factors of safety above the limit", "Factor of safety limit"}
            Dim v() As Object = {IsGentlySloped, Slope, H, L, M, PGA, IgnoreBelow2H, IgnoreBelowDepth_Lateral, IgnoreBelowDepth_Settlement,
                                 Lateral_IgnoreDepth, Settlement_IgnoreDepth, If(CustomCSR, ""), Custom_PGA, UseConstantPGA, UseSimplifiedCSR,
                                 DistanceToFault, ResidualPhi, IgnoreFoS, IgnoreFoS_Limit}
            If Not EditValues("Seismic information", names, v) Then Return False
            IsGentlySloped = v(0) : Slope = v(1) : H = v(2) : L = v(3) : M = v(4) : PGA = v(5)
            IgnoreBelow2H = v(6) : IgnoreBelowDepth_Lateral = v(7) : IgnoreBelowDepth_Settlement = v(8)
            Lateral_IgnoreDepth = v(9) : Settlement_IgnoreDepth = v(10) : CustomCSR = v(11)
            Custom_PGA = v(12) : UseConstantPGA = v(13) : UseSimplifiedCSR = v(14)
            DistanceToFault = v(15) : ResidualPhi = v(16) : IgnoreFoS = v(17) : IgnoreFoS_Limit = v(18)
            SeismicInfo.Custom_CSR = CustomCSR
            Return True
        End Function

        Public ReadOnly ExcelData As New GeneralDefinitions_Jaldetia.stExcelData

        ''' <summary>
        ''' Reads depth and test value pairs from a worksheet saved as delimited text.
        ''' </summary>
        Public Function ImportFromExcel(ByVal testType As GeneralDefinitions_Jaldetia.enTestType, ByVal isMetric As Boolean) As Boolean
            Using d As New OpenFileDialog
                d.Filter = "Worksheets as text (*.csv;*.txt)|*.csv;*.txt"
                If d.ShowDialog() <> DialogResult.OK Then Return False
                ExcelData.SPT_BDT_Vs.Clear()
                For Each ln As String In File.ReadAllLines(d.FileName)
                    Dim f() As String = ln.Split({","c, ";"c, vbTab(0)})
                    If f.Length > 1 AndAlso IsNumeric(f(0)) AndAlso IsNumeric(f(1)) Then
                        ExcelData.SPT_BDT_Vs.Add(New GeneralDefinitions_Jaldetia.stTestData With {.Depth = Val(f(0)), .TestValue = Val(f(1))})
                    End If
                Next
            End Using
            Return ExcelData.SPT_BDT_Vs.Count > 0
        End Function

        ''' <summary>
        ''' Writes the rendered report pages into a PDF file that the user names, one page image per page.
        ''' </summary>
        Public Sub MakePDF(ByVal pages() As Printing.PreviewPageInfo, ByVal settings As Printing.PageSettings, ByVal title As String, ByVal author As String, ByVal subject As String)
            Dim fileName As String
            Using d As New SaveFileDialog With {.Filter = "PDF (*.pdf)|*.pdf", .FileName = title}
                If d.ShowDialog() <> DialogResult.OK Then Exit Sub
                fileName = d.FileName
            End Using
            Dim objects As New List(Of Byte()), kids As String = ""
            For Each p As Printing.PreviewPageInfo In pages
                Dim jpg As New MemoryStream, img As Image = p.Image
                Using bmp As New Bitmap(img.Width, img.Height)
                    Using g As Graphics = Graphics.FromImage(bmp)
                        g.Clear(Color.White) : g.DrawImage(img, 0, 0, img.Width, img.Height)
                    End Using
                    bmp.Save(jpg, Imaging.ImageFormat.Jpeg)
                End Using
                Dim w As Integer = p.PhysicalSize.Width * 72 \ 100, h As Integer = p.PhysicalSize.Height * 72 \ 100
                Dim n As Integer = 3 + objects.Count
                kids &= n & " 0 R "
                objects.Add(Ascii("<< /Type /Page /Parent 2 0 R /MediaBox [0 0 " & w & " " & h & "] /Resources << /XObject << /I " & n + 1 & " 0 R >> >> /Contents " & n + 2 & " 0 R >>"))
                objects.Add(Ascii("<< /Type /XObject /Subtype /Image /Width " & img.Width & " /Height " & img.Height & " /ColorSpace /DeviceRGB /BitsPerComponent 8 /Filter /DCTDecode /Length " & jpg.Length & " >>" & vbLf & "stream" & vbLf).Concat(jpg.ToArray()).Concat(Ascii(vbLf & "endstream")).ToArray())
                Dim content As String = "q " & w & " 0 0 " & h & " 0 0 cm /I Do Q"
                objects.Add(Ascii("<< /Length " & content.Length & " >>" & vbLf & "stream" & vbLf & content & vbLf & "endstream"))
            Next
            objects.Insert(0, Ascii("<< /Type /Catalog /Pages 2 0 R >>"))
            objects.Insert(1, Ascii("<< /Type /Pages /Kids [" & kids & "] /Count " & pages.Length & " >>"))
            Using s As New FileStream(fileName, FileMode.Create)
                Dim offsets As New List(Of Long)
                s.Write(Ascii("%PDF-1.4" & vbLf), 0, 9)
                For i As Integer = 0 To objects.Count - 1
                    offsets.Add(s.Position)
                    Dim o() As Byte = Ascii(i + 1 & " 0 obj" & vbLf).Concat(objects(i)).Concat(Ascii(vbLf & "endobj" & vbLf)).ToArray()
                    s.Write(o, 0, o.Length)
                Next
                Dim xref As Long = s.Position, tail As String = "xref" & vbLf & "0 " & objects.Count + 1 & vbLf & "0000000000 65535 f " & vbLf
                For Each o As Long In offsets
                    tail &= o.ToString("0000000000") & " 00000 n " & vbLf
                Next
                tail &= "trailer << /Size " & objects.Count + 1 & " /Root 1 0 R /Title (" & title & ") >>" & vbLf & "startxref" & vbLf & xref & vbLf & "%%EOF"
                s.Write(Ascii(tail), 0, tail.Length)
            End Using
        End Sub

        Private Shared Function Ascii(ByVal s As String) As Byte()
            Return System.Text.Encoding.ASCII.GetBytes(s)
        End Function
    End Class

    Public Class AboutInfo
        Public HideTrialLinks As Boolean
        Public CompanyName, CopyRight, ProductName, Version As String
    End Class

    ''' <summary>
    ''' What the export dialog offers: tables and charts by name.
    ''' </summary>
    Public Class ExportList
        Private ReadOnly items As New List(Of Tuple(Of Object, String, Project.enExportObject))

        Public Sub Clear()
            items.Clear()
        End Sub

        Public Sub AddExportOption(ByVal obj As Object, ByVal name As String, ByVal kind As Project.enExportObject)
            items.Add(Tuple.Create(obj, name, kind))
        End Sub

        ''' <summary>
        ''' Lets the user tick tables and charts and a folder, then writes each table as delimited text
        ''' (through the grid's own SaveGrid) and each chart as a PNG image.
        ''' </summary>
        Public Sub ShowExportDialog(ByVal backColor As Color, ByVal projectInfo As Project)
            Dim chosen As New List(Of Integer)
            Using f As New Form, list As New CheckedListBox, ok As New Button
                f.Text = "Export" : f.BackColor = backColor : f.StartPosition = FormStartPosition.CenterParent
                list.Dock = DockStyle.Fill : list.CheckOnClick = True
                For Each it In items
                    list.Items.Add(it.Item2 & " (" & it.Item3.ToString() & ")", True)
                Next
                ok.Text = "Export..." : ok.Dock = DockStyle.Bottom : ok.DialogResult = DialogResult.OK
                f.Controls.Add(list) : f.Controls.Add(ok)
                If f.ShowDialog() <> DialogResult.OK Then Exit Sub
                chosen.AddRange(list.CheckedIndices.Cast(Of Integer))
            End Using
            Using d As New FolderBrowserDialog
                If d.ShowDialog() <> DialogResult.OK Then Exit Sub
                For Each i As Integer In chosen
                    Dim path As String = IO.Path.Combine(d.SelectedPath, items(i).Item2)
                    If items(i).Item3 = Project.enExportObject.Table Then
                        CallByName(items(i).Item1, "SaveGrid", CallType.Method, path & ".csv", 0, 1)
                    Else
                        projectInfo.GenerateImageFromChart(items(i).Item1, 1, True).Save(path & ".png", Imaging.ImageFormat.Png)
                    End If
                Next
            End Using
        End Sub
    End Class

    Namespace GeneralDefinitions_Jaldetia
        Public Enum enTestType
            SPT
            BPT
            Vs
        End Enum

        Public Structure stTestData
            Public Depth As Single
            Public TestValue As Single
        End Structure

        Public Class stExcelData
            Public ReadOnly SPT_BDT_Vs As New List(Of stTestData)
        End Class
    End Namespace
End Namespace
