' Renders a five-page landscape liquefaction report from lists of grids and chart images that the
' caller fills in, shows it in a preview control, and sends it to a printer or to a PDF. Every
' page goes through prnDoc1_PrintPage, which draws the shared header and footer and then picks the
' page body by the pIndex counter. That counter rises once per page and must be reset to 0 before
' each render, which the print, PDF and page-setup handlers do. Grid bodies are drawn by
' DrawGridTable and images are drawn straight to the page. After a render, pIndex holds the page
' count, which the paging buttons use as the total.
Imports C1.Win.C1FlexGrid
Imports C1.Win.C1Chart
Imports NovoTools.CommonTools
Imports NovoTools.Project
Imports DalroVo
Imports SkinSoft
Imports FenneTix.NovoTools
Imports System.ComponentModel
Imports System.Drawing.Printing
Imports System.Drawing.Drawing2D
Imports System.IO
Namespace FenneTix
Public Class frmPreview
#Region "Variables declaration"
    ''' <summary>
    ''' Zero-based index of the page being drawn during a render; once a render finishes it equals
    ''' the number of pages produced, which the paging label shows as the total.
    ''' </summary>
    Dim pIndex As Integer
#End Region
#Region "Properties"
    'Input
    Public Tables As New List(Of C1FlexGrid)
    Public Images As New List(Of Image)
    Public Assumptions As New List(Of C1FlexGrid)
#End Region
#Region "Local routines"

#Region "Methods"
    ''' <summary>
    ''' Draws a grid as rows of text from locPoint across width w, each row HeadH tall: 13 units
    ''' when showTitle is set, else 21 with column 0 left out. Each column gets w divided by the
    ''' grid's full column count, so with 5 columns and w = 300 every cell is 60 wide even when
    ''' column 0 is skipped. Row 0 is written in dark blue, column 1 in blue and the rest
    ''' near-black, all in the form's Font.
    ''' </summary>
    Private Sub DrawGridTable(ByVal grid As C1FlexGrid, locPoint As PointF, w As Single, _
                              ByRef e As Printing.PrintPageEventArgs, title As String, Optional showTitle As Boolean = False)
        Me.Cursor = Cursors.WaitCursor
        Dim HeadH As Single = IIf(showTitle, 13, 21)
        Dim RC As RectangleF = New RectangleF

        Dim obBrush As System.Drawing.Brush
        Dim EvenBrush, ForeHead, PartialHead As _
            System.Drawing.Brush
        ' The fills use alpha 50 so the grey header band and the row banding stay light under the
        ' text; the text brushes are opaque.
        obBrush = New System.Drawing.SolidBrush(Color.FromArgb(50, 200, 200, 200))
        EvenBrush = New System.Drawing.SolidBrush(Color.FromArgb(50, 235, 235, 230))
        ForeHead = New System.Drawing.SolidBrush(Color.FromArgb(255, 30, 30, 30))
        PartialHead = New System.Drawing.SolidBrush(Color.FromArgb(255, 45, 90, 175))
        Dim HeadPen As New Pen(Color.DarkGray, 3)

        ' The header band is one row high and framed by thick rules above and below, so row 0 of
        ' the grid is drawn inside it.
        e.Graphics.DrawLine(HeadPen, New PointF(locPoint.X, locPoint.Y), New PointF(locPoint.X + w, locPoint.Y))
        e.Graphics.FillRectangle(obBrush, New RectangleF(locPoint.X, locPoint.Y, w, HeadH))
        e.Graphics.DrawLine(HeadPen, New PointF(locPoint.X, locPoint.Y + HeadH), New PointF(locPoint.X + w, locPoint.Y + HeadH))
        ' Print data
        Dim start As Short = IIf(showTitle, 0, 1)
        For r As Integer = 0 To grid.Rows.Count - 1
            ' Print bands in alternating fill
            If r Mod 2 = 0 Then
                e.Graphics.FillRectangle(EvenBrush, locPoint.X, locPoint.Y + r * HeadH, w, HeadH)
            End If
            e.Graphics.DrawLine(Pens.LightGray, New PointF(locPoint.X, locPoint.Y + r * HeadH), New PointF(locPoint.X + w, locPoint.Y + r * HeadH))
            RC = New RectangleF(locPoint.X, locPoint.Y + r * HeadH, 0, HeadH)
            ' Once a row would pass the bottom margin, a notice is written in its place and the
            ' remaining rows are dropped; the table does not carry onto another page.
            If RC.Bottom > e.MarginBounds.Bottom Then
                e.Graphics.DrawString("page is full", Font, PartialHead, RC)
                Exit For
            End If
            For c As Integer = start To grid.Cols.Count - 1
                Dim shrCW As Single = 1 / grid.Cols.Count
                RC.Width = shrCW * w
                e.Graphics.DrawString(CStr(grid.Rows(r).Item(c)), Font, CType(IIf(r = 0, Brushes.DarkBlue, IIf(c = 1, PartialHead, ForeHead)), Brush), RC)
                RC.X = RC.X + RC.Width
            Next
        Next
        ' These brushes and the pen are created on every call, so they are disposed here; the
        ' stock Pens and Brushes used above are shared and are left alone.
        obBrush.Dispose() : EvenBrush.Dispose() : ForeHead.Dispose() : PartialHead.Dispose() : HeadPen.Dispose()
        Me.Cursor = Cursors.Default
    End Sub
#End Region

#End Region


#Region "Header footers"

    ''' <summary>
    ''' Draws what repeats on every page: the title, company logo and name on the left, project
    ''' details in the middle, and first-borehole coordinates on the right. It also draws a rule at
    ''' 16% of the margin height, just above where page bodies start at 17%, and a footer with
    ''' program version and page number at the bottom margin.
    ''' </summary>
    Private Sub drawFooterHeader(e As PrintPageEventArgs)

        Dim ft As Single
        'hdr title fonts
        Dim xFont As Font = New Font("Verdana", 24, FontStyle.Bold Or FontStyle.Underline, GraphicsUnit.Pixel)
        'Cpmpany title and subtitle
        Dim gFont As Font = New Font("Verdana", 11, FontStyle.Regular, GraphicsUnit.Pixel)
        'Standard font
        Dim ynFont As Font = New Font("Verdana", 9, FontStyle.Regular, GraphicsUnit.Pixel)

        e.Graphics.DrawString("Geotechnical Study - ", xFont, Brushes.Chocolate, e.MarginBounds.Width / 2 - 150, e.MarginBounds.Top)
        'put company stamps

        If File.Exists(CurrentProject.CompanyLogoPath) Then
            Dim bitm As Image
            bitm = Image.FromFile(CurrentProject.CompanyLogoPath)
            Dim lh As Single = 75.0
            Dim lw As Single = 150.0
            ' The logo is fitted into a 150 by 75 box with its aspect kept, by dividing both sides
            ' by the larger ratio. A 600 by 150 image gives rx = 4 and ry = 2, so it is drawn 150
            ' by 37.5. A 75 by 25 image gives 0.5 and 0.33, so it is enlarged to 150 by 50.
            Dim rx As Single = bitm.Width / lw
            Dim ry As Single = bitm.Height / lh
            Dim w As Single = bitm.Width / Math.Max(rx, ry)
            Dim h As Single = bitm.Height / Math.Max(rx, ry)
            e.Graphics.DrawImage(bitm, e.MarginBounds.Left, e.MarginBounds.Top, w, h)
            bitm.Dispose()
        End If
        ' The company text starts at Top + 76, just below the tallest logo the box allows.
        e.Graphics.DrawString(CurrentProject.CompanyName & vbCrLf & CurrentProject.CompanyDescr, gFont, Brushes.Black, e.MarginBounds.Left, e.MarginBounds.Top + 76)

        ' The header names the first borehole, whose coordinates it shows; the project's own test hole stays.
        Dim Testhole As String = CurrentProject.Testhole
        If CurrentProject.Boreholes.Count > 0 Then Testhole = CurrentProject.Boreholes(0).Title

        Dim ProjInfo As String
        ProjInfo = "Project title: " & CurrentProject.JobTitle & vbCrLf

        ProjInfo = ProjInfo & "Report number: " & CurrentProject.JobCode & vbCrLf

        ProjInfo = ProjInfo & "For: " & CurrentProject.Client & vbCrLf
        ProjInfo = ProjInfo & "Address: " & CurrentProject.Address & vbCrLf
        ProjInfo = ProjInfo & "Suggestion by: " & CurrentProject.CalculatedBy & vbCrLf & "Checked by: " & CurrentProject.CheckedBy

        e.Graphics.DrawString(ProjInfo, gFont, Brushes.Black, e.MarginBounds.Width / 2 - 50, e.MarginBounds.Top + 50)

        'header project info
        If CurrentProject.Boreholes.Count > 0 Then
            Dim HoleProjInfo As String
            HoleProjInfo = "Hole: " & Testhole & vbCrLf & _
               "X: " & CurrentProject.Boreholes(0).Coordinates.X & vbCrLf & "Y: " & _
            CurrentProject.Boreholes(0).Coordinates.Y & vbCrLf & "Z: " & CurrentProject.Boreholes(0).Coordinates.Z
            e.Graphics.DrawString(HoleProjInfo, gFont, Brushes.Black, e.MarginBounds.Width - 200, e.MarginBounds.Top + 50)
        End If


        'Draw footer
        ft = e.MarginBounds.Top + e.MarginBounds.Height * 0.16
        Dim RulePen As New Pen(Drawing.Color.DarkGray, 2)
        e.Graphics.DrawLine(RulePen, e.MarginBounds.Left, ft, e.MarginBounds.Width + e.MarginBounds.Left, ft)
        ' The footer text is drawn at MarginBounds.Bottom, below this line, so it lands in the
        ' bottom margin.
        ft = e.MarginBounds.Height + e.MarginBounds.Top - 10

        e.Graphics.DrawLine(Pens.DarkGray, e.MarginBounds.Left, ft, e.MarginBounds.Width + e.MarginBounds.Left, ft)

        Dim FtInfo As String
        FtInfo = "Fennetix  " & My.Application.Info.Version.ToString _
            & vbCr & CreatedToD & " - Liquefaction analysis"
        e.Graphics.DrawString(FtInfo, ynFont, Brushes.Black, e.MarginBounds.Left, e.MarginBounds.Height + e.MarginBounds.Top)

        ' pIndex is still the zero-based index of the page being drawn, because PrintPage adds one
        ' only after drawing; the first page therefore reads Page 1.
        e.Graphics.DrawString("Page " & pIndex + 1, ynFont, Brushes.Black, e.MarginBounds.Right - 50, e.MarginBounds.Height + e.MarginBounds.Top)
        xFont.Dispose() : gFont.Dispose() : ynFont.Dispose() : RulePen.Dispose()

    End Sub
#End Region
    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
    End Sub

    ''' <summary>
    ''' Called once per page by the print system: draws the header and footer, then the body chosen
    ''' by pIndex, and leaves HasMorePages set to ask for another call.
    ''' </summary>
    Private Sub prnDoc1_PrintPage(d As Object, e As System.Drawing.Printing.PrintPageEventArgs) Handles prnDoc1.PrintPage

        'Creates footers,headers of each page
        drawFooterHeader(e)

        Dim sz As New SizeF, posX, pagew, ph As Single

        Dim ypos As Single
        sz.Width = e.MarginBounds.Width

        ' Every page asks for another except page index 4 (the result table), so a run always yields five pages.
        e.HasMorePages = True
        ' Chart pages split the margin width into four columns, each image a quarter wide and ph
        ' tall, starting at 17% of the margin height below the header rule. With the top margin of
        ' 50 and a margin height of 727, ph = 727 - 100 - 30 = 597.
        pagew = e.MarginBounds.Width * 0.25
        ph = e.MarginBounds.Height - e.MarginBounds.Top * 2 - 30
        posX = e.MarginBounds.Left + e.MarginBounds.Width * 0.25
        ypos = e.MarginBounds.Top + e.MarginBounds.Height * 0.17

        ' A missing Assumptions or Images entry raises an error that is skipped here, so that
        ' table or chart is left blank and the run still ends after page 5.
        On Error Resume Next

        Select Case pIndex
            Case 0
                ' Assumptions(0) sits at the left, 35% wide. Assumptions(1) starts at 40% of the
                ' width and is 30% wide. Assumptions(3) starts at 75% and is 20% wide.
                ' Assumptions(2) goes under the first at half the margin height, at twice its
                ' width.
                sz.Width = e.MarginBounds.Width * 0.35
                DrawGridTable(Assumptions(0), New PointF(e.MarginBounds.Left, e.MarginBounds.Top + e.MarginBounds.Height * 0.17), sz.Width, e, _
                              "ASSUMPTIONS: River stage", True)
                DrawGridTable(Assumptions(2), New PointF(e.MarginBounds.Left, e.MarginBounds.Top + e.MarginBounds.Height * 0.5), sz.Width * 2, e, _
                              "Drainpipe characteristics", True)

                sz.Width = e.MarginBounds.Width * 0.3
                DrawGridTable(Assumptions(1), New PointF(e.MarginBounds.Left + e.MarginBounds.Width * 0.4, e.MarginBounds.Top + e.MarginBounds.Height * 0.17), sz.Width, _
                              e, "ASSUMPTIONS: Manual input LACI", True)
                sz.Width = e.MarginBounds.Width * 0.2
                DrawGridTable(Assumptions(3), New PointF(e.MarginBounds.Left + e.MarginBounds.Width * 0.75, e.MarginBounds.Top + e.MarginBounds.Height * 0.17), sz.Width, _
                              e, "Reach flow and elevation", True)

            Case 1
                e.Graphics.DrawImage(Images(0), e.MarginBounds.Left, ypos, pagew, ph)
                e.Graphics.DrawImage(Images(1), posX, ypos, pagew, ph)
                ' posX starts at the second quarter and is then moved to the half and
                ' three-quarter marks for the third and fourth images.
                posX = e.MarginBounds.Left + e.MarginBounds.Width * 0.5
                e.Graphics.DrawImage(Images(2), posX, ypos, pagew, ph)
                posX = e.MarginBounds.Left + e.MarginBounds.Width * 0.75
                e.Graphics.DrawImage(Images(3), posX, ypos, pagew, ph)
            Case 2

                e.Graphics.DrawImage(Images(4), e.MarginBounds.Left, ypos, pagew, ph)
                ' posX still holds its starting value of one quarter across here, since each call
                ' runs only one Case.
                e.Graphics.DrawImage(Images(5), posX, ypos, pagew, ph)
                posX = e.MarginBounds.Left + e.MarginBounds.Width * 0.5
                e.Graphics.DrawImage(Images(6), posX, ypos, pagew, ph)
                posX = e.MarginBounds.Left + e.MarginBounds.Width * 0.75
                e.Graphics.DrawImage(Images(7), posX, ypos, pagew, ph)
            Case 3
                e.Graphics.DrawImage(Images(8), e.MarginBounds.Left, ypos, pagew, ph)
                e.Graphics.DrawImage(Images(9), posX, ypos, pagew, ph)
                posX = e.MarginBounds.Left + e.MarginBounds.Width * 0.5
                e.Graphics.DrawImage(Images(10), posX, ypos, pagew, ph)
                posX = e.MarginBounds.Left + e.MarginBounds.Width * 0.75
                e.Graphics.DrawImage(Images(11), posX, ypos, pagew, ph)
            Case 4
                ' The result table spans the full margin width and is the only page that clears
                ' HasMorePages.
                DrawGridTable(Tables(0), New PointF(e.MarginBounds.Left, ypos), e.MarginBounds.Width, e, "", True)
                e.HasMorePages = False
        End Select
        ' Advanced after drawing so the next call draws the next page; after the last page it
        ' equals the page count.
        pIndex += 1 'page index


    End Sub

    ''' <summary>
    ''' StartPage counts from zero while the label counts from one; Prev stops at the first page and
    ''' disables itself there.
    ''' </summary>
    Private Sub btnPrev_Click(d As Object, e As System.EventArgs) Handles btnPrev.Click
        btnPrev.Enabled = True
        btnNext.Enabled = True
        If prev1.StartPage > 0 Then prev1.StartPage -= 1
        If prev1.StartPage < 1 Then btnPrev.Enabled = False
        lblPage.Text = "Page " & prev1.StartPage + 1 & " of " & pIndex

    End Sub

    Private Sub btnNext_Click(d As Object, e As System.EventArgs) Handles btnNext.Click
        btnPrev.Enabled = True
        btnNext.Enabled = True
        If prev1.StartPage < pIndex Then prev1.StartPage += 1
        ' pIndex is the page total only after the preview has been rendered. With five pages, Next
        ' is disabled once the fifth page is shown.
        If (prev1.StartPage + 1 >= pIndex) Then btnNext.Enabled = False
        lblPage.Text = "Page " & prev1.StartPage + 1 & " of " & pIndex

    End Sub

    ''' <summary>
    ''' Both the 100% item and a click on the zoom button's own face reset the preview to full size.
    ''' </summary>
    Private Sub btnZ100_Click(d As Object, e As System.EventArgs) Handles btnZ100.Click, btnZoom.ButtonClick
        prev1.Zoom = 1

    End Sub

    Private Sub btnZ50_Click(d As Object, e As System.EventArgs) Handles btnZ50.Click
        prev1.Zoom = 0.5
    End Sub

    Private Sub btnZ200_Click(d As Object, e As System.EventArgs) Handles btnZ200.Click
        prev1.Zoom = 2
    End Sub

    Private Sub btnPrint_Click(d As Object, e As System.EventArgs) Handles btnPrint.Click
        'Prints a page
        Try
            ' With LaserForceEnabled set, printing is refused with a message and nothing is
            ' rendered.
            If LaserForceEnabled Then
                MsgBox("Print on dials forbidden" & vbCr & "The number of printouts is limited" & vbCr & "Visualize charts ", MsgBoxStyle.Information)
            Else
                pIndex = 0
                ' The pages are drawn as the preview shows them and printed as images: Mono's printer
                ' surface lays out text in a rectangle at another scale and drops it.
                Dim pages As New PreviewPrintController, n As Integer
                prnDoc1.PrintController = pages
                prnDoc1.Print()
                ' A second document prints each captured page image stretched over the whole page
                ' bounds, using the same page settings as the preview. n is shared with the
                ' handler and walks through the images, and HasMorePages stays true until the last
                ' one has printed.
                Using doc As New PrintDocument
                    doc.DocumentName = Text : doc.DefaultPageSettings = prnDoc1.DefaultPageSettings
                    AddHandler doc.PrintPage, Sub(s, p)
                                                  p.Graphics.DrawImage(pages.GetPreviewPageInfo()(n).Image, p.PageBounds)
                                                  n += 1 : p.HasMorePages = n < pages.GetPreviewPageInfo().Length
                                              End Sub
                    doc.Print()
                End Using
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try

    End Sub
    ''' <summary>
    ''' Sets up the preview before it is first shown: one page at a time at full zoom, the form font
    ''' that DrawGridTable draws with, and turned paper. Margins are in hundredths of an inch, so
    ''' they are half an inch at top and bottom and 0.3 inch at the sides.
    ''' </summary>
    Private Sub frmPreview_Load(d As Object, e As System.EventArgs) Handles MyBase.Load

        With prev1
            Me.Font = New Font("Verdana", 7, FontStyle.Regular, GraphicsUnit.Point)
            .Columns = 1
            .Zoom = 1
            prnDoc1.DefaultPageSettings.Landscape = True
            With prnDoc1.DefaultPageSettings
                ' Mono draws preview pages on the paper as it stands, whatever Landscape says: the paper itself is turned.
                .PaperSize = New PaperSize(.PaperSize.PaperName, .PaperSize.Height, .PaperSize.Width) : .Landscape = False
            End With
            prnDoc1.DefaultPageSettings.Margins.Top = 50
            prnDoc1.DefaultPageSettings.Margins.Bottom = 50
            prnDoc1.DefaultPageSettings.Margins.Left = 30
            prnDoc1.DefaultPageSettings.Margins.Right = 30
        End With


    End Sub 'loaded form

    Private Sub Me_HelpButtonClicked(ByVal sender As System.Object, _
        ByVal e As System.ComponentModel.CancelEventArgs) _
        Handles Me.HelpButtonClicked
        Call OpenFile(Me, "")
    End Sub

    Private Sub btnExit_Click(d As Object, e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub ZoomOutToolStripMenuItem_Click(d As Object, e As System.EventArgs) Handles ZoomOutToolStripMenuItem.Click
        ' Zoom steps are relative, so they do not cancel out: from 1, Zoom In gives 1.15 and Zoom
        ' Out then gives 0.9775.
        prev1.Zoom *= 0.85

    End Sub

    Private Sub ZoomInToolStripMenuItem_Click(d As Object, e As System.EventArgs) Handles ZoomInToolStripMenuItem.Click
        prev1.Zoom *= 1.15

    End Sub

    ''' <summary>
    ''' Cancel leaves the page settings unchanged. Otherwise pIndex is reset before the preview is
    ''' asked to redraw, because the new render must start again at page one.
    ''' </summary>
    Private Sub btnPageSetup_Click(d As Object, e As System.EventArgs) Handles btnPageSetup.Click
        prnDialog.PageSettings = prnDoc1.DefaultPageSettings
        If (prnDialog.ShowDialog() = DialogResult.Cancel) Then Exit Sub
        pIndex = 0
        prnDoc1.DefaultPageSettings = prnDialog.PageSettings
        prev1.InvalidatePreview()

    End Sub

    ''' <summary>
    ''' The layout buttons set how many pages the preview shows at once (one, two across, or two by
    ''' two), each at half zoom.
    ''' </summary>
    Private Sub btn1Page_Click(d As Object, e As System.EventArgs) Handles btn1Page.Click
        prev1.Columns = 1
        prev1.Rows = 1
        prev1.Zoom = 0.5

    End Sub

    Private Sub btn2page_Click(d As Object, e As System.EventArgs) Handles btn2page.Click
        prev1.Columns = 2
        prev1.Rows = 1
        prev1.Zoom = 0.5

    End Sub

    Private Sub btn4page_Click(d As Object, e As System.EventArgs) Handles btn4page.Click
        prev1.Columns = 2
        prev1.Rows = 2
        prev1.Zoom = 0.5

    End Sub
    ''' <summary>
    ''' Renders all pages into memory with a preview controller, then passes the page images and the
    ''' current page settings to the project's MakePDF.
    ''' </summary>
    Private Sub btnPDF_Click(d As Object, e As System.EventArgs) Handles btnPDF.Click
        Dim oldPC As Printing.PrintController
        oldPC = prnDoc1.PrintController
        Try
            Me.Cursor = Cursors.WaitCursor

            Dim PrintControl As New PreviewPrintController()
            pIndex = 0
            prnDoc1.PrintController = PrintControl
            prnDoc1.Print()
            CurrentProject.MakePDF(PrintControl.GetPreviewPageInfo, prnDoc1.DefaultPageSettings, "Liquefaction report", "", "")

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        Finally
            ' The original controller is put back, also when printing fails, so later prints and
            ' preview renders behave normally.
            prnDoc1.PrintController = oldPC
            Me.Cursor = Cursors.Default
        End Try


    End Sub
End Class
End Namespace
