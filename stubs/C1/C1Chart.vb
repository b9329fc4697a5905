' Stand-in for the ComponentOne chart control (C1.Win.C1Chart), a renderer: keeps what the code sets and draws each series as a line.
' Draws the plot area, alarm zones, grid lines, axes with their numbers and titles, value labels, series (line or step, HiLo bars, symbols), header and legend.
Imports System.ComponentModel
Imports System.Drawing.Drawing2D

Namespace C1.Win.C1Chart

    Public Enum CompassEnum
        North
        South
        East
        West
    End Enum

    Public Enum BorderStyleEnum
        None
        Empty
        Solid
    End Enum

    Public Enum LinePatternEnum
        Solid
        Dash
        Dot
        DashDot
        DashDotDot
    End Enum

    Public Enum SymbolShapeEnum
        None
        Circle
        InvertedTri
    End Enum

    Public Enum Chart2DTypeEnum
        XYPlot
        [Step]
        HiLo
    End Enum

    Public Enum AnnotationMethodEnum
        Values
        Mixed
    End Enum

    Public Enum ValueLabelAppearanceEnum
        Standard
        ArrowMarker
    End Enum

    Public Enum RotationEnum
        Rotate0
        Rotate270
    End Enum

    Public Enum LabelCompassEnum
        North
        South
        East
        West
    End Enum

    Partial Public Class ChartBorder
        Public BorderStyle As BorderStyleEnum = BorderStyleEnum.None, Thickness As Integer = 1
        Public ReadOnly Rounding As New ChartRounding
    End Class

    Partial Public Class ChartRounding
        Public All As Integer
    End Class

    Partial Public Class ChartStyle
        Public BackColor As Color = Color.Empty, ForeColor As Color = Color.Black, Font As Font
        Public Autowrap As Boolean, Rotation As RotationEnum
        ''' <summary>
        ''' The border is stored but never drawn by this stub. The ComponentOne chart draws the
        ''' style's border around the element.
        ''' </summary>
        Public ReadOnly Border As New ChartBorder
    End Class

    Partial Public Class ChartLineStyle
        Public Color As Color = Color.Black, Pattern As LinePatternEnum, Thickness As Integer = 1
    End Class

    Partial Public Class ChartSymbolStyle
        Public Color As Color = Color.Black, Shape As SymbolShapeEnum = SymbolShapeEnum.Circle, Size As Integer = 5
    End Class

    ' A growable list of values: setting an index past the end extends it. The chart that shows it
    ' redraws when it changes.
    Partial Public Class ChartDataArray
        Friend ReadOnly List As New List(Of Object)
        Friend Owner As Control
        Default Public Property Item(index As Integer) As Object
            Get
                Return List(index)
            End Get
            Set(value As Object)
                While List.Count <= index
                    List.Add(Nothing)
                End While
                List(index) = value
                Changed()
            End Set
        End Property
        Public ReadOnly Property Length As Integer
            Get
                Return List.Count
            End Get
        End Property
        Public Sub Add(value As Object)
            List.Add(value)
            Changed()
        End Sub
        Public Sub Clear()
            List.Clear()
            Changed()
        End Sub
        Private Sub Changed()
            If Owner IsNot Nothing Then Owner.Invalidate()
        End Sub
    End Class

    Partial Public Class ChartDataSeries
        Public Label As String = ""
        Public ReadOnly LineStyle As New ChartLineStyle, SymbolStyle As New ChartSymbolStyle
        Public ReadOnly X As New ChartDataArray, Y As New ChartDataArray, Y1 As New ChartDataArray
    End Class

    Partial Public Class ChartDataSeriesCollection
        Friend ReadOnly List As New List(Of ChartDataSeries)
        Friend Owner As Control
        Default Public ReadOnly Property Item(index As Integer) As ChartDataSeries
            Get
                While List.Count <= index
                    AddNewSeries()
                End While
                Return List(index)
            End Get
        End Property
        Public ReadOnly Property Count As Integer
            Get
                Return List.Count
            End Get
        End Property
        Public Sub Clear()
            List.Clear()
        End Sub
        Public Function AddNewSeries() As ChartDataSeries
            Dim s As New ChartDataSeries
            s.X.Owner = Owner : s.Y.Owner = Owner : s.Y1.Owner = Owner
            s.LineStyle.Color = Palette(List.Count Mod Palette.Length) : s.SymbolStyle.Color = s.LineStyle.Color
            List.Add(s)
            Return s
        End Function
        Private Shared ReadOnly Palette As Color() = {Color.DarkBlue, Color.DarkRed, Color.DarkGreen, Color.DarkOrange, Color.Purple, Color.Teal}
    End Class

    Partial Public Class ChartData
        Public ReadOnly SeriesList As New ChartDataSeriesCollection
        Public Hole As Object
        Default Public ReadOnly Property Item(index As Integer) As ChartDataSeries
            Get
                Return SeriesList(index)
            End Get
        End Property
    End Class

    Partial Public Class ChartGroup
        Public ChartType As Chart2DTypeEnum
        Public ReadOnly ChartData As New ChartData
    End Class

    Partial Public Class ChartGroupsCollection
        Friend ReadOnly List As New List(Of ChartGroup) From {New ChartGroup, New ChartGroup}
        Default Public ReadOnly Property Item(index As Integer) As ChartGroup
            Get
                Return List(index)
            End Get
        End Property
    End Class

    Partial Public Class ChartGridLines
        Public Visible As Boolean, AutoSpace As Boolean = True, Spacing As Double
    End Class

    Partial Public Class ValueLabel
        Public Appearance As ValueLabelAppearanceEnum, BackColor As Color, Text As String = "", Color As Color = Color.Black
        Public GridLine As Boolean, Moveable As Boolean, NumericValue As Double, MarkerSize As Integer = 5
    End Class

    Partial Public Class ValueLabelsCollection
        Friend ReadOnly List As New List(Of ValueLabel)
        Public Sub Clear()
            List.Clear()
        End Sub
        Public Function AddNewLabel() As ValueLabel
            Dim v As New ValueLabel
            List.Add(v)
            Return v
        End Function
    End Class

    ' An axis; Min and Max follow the data until they are set (AutoMin/AutoMax).
    Partial Public Class Axis
        Private ReadOnly chart As C1Chart, isX As Boolean
        Private _min As Double, _max As Double
        Public AutoMin As Boolean = True, AutoMax As Boolean = True
        Public Text As String = "", Reversed As Boolean, Compass As CompassEnum, Thickness As Integer = 1
        Public ForeColor As Color = Color.Black, UnitMajor As Double, AnnoMethod As AnnotationMethodEnum
        Public ReadOnly GridMajor As New ChartGridLines, ValueLabels As New ValueLabelsCollection
        Friend Sub New(chart As C1Chart, isX As Boolean)
            Me.chart = chart : Me.isX = isX
            Compass = If(isX, CompassEnum.South, CompassEnum.West)
        End Sub
        Public Property Min As Double
            Get
                Return If(AutoMin, chart.DataRange(isX).Item1, _min)
            End Get
            Set(value As Double)
                _min = value : AutoMin = False
            End Set
        End Property
        Public Property Max As Double
            Get
                Return If(AutoMax, chart.DataRange(isX).Item2, _max)
            End Get
            Set(value As Double)
                _max = value : AutoMax = False
            End Set
        End Property
    End Class

    Partial Public Class AlarmZone
        Public BackColor As Color = Color.LightGray, LowerExtent As Double, UpperExtent As Double
        Public NearExtent As Double, FarExtent As Double, Visible As Boolean = True
    End Class

    Partial Public Class PlotArea
        Public BackColor As Color = Color.Empty, Boxed As Boolean
        Public ReadOnly AlarmZones As New List(Of AlarmZone)
    End Class

    Partial Public Class ChartMargins
        Public Top As Integer, Bottom As Integer, Left As Integer, Right As Integer
    End Class

    Partial Public Class Area
        Public ReadOnly AxisX As Axis, AxisY As Axis
        Public ReadOnly PlotArea As New PlotArea, Style As New ChartStyle, Margins As New ChartMargins
        Public Inverted As Boolean
        Friend Sub New(chart As C1Chart)
            AxisX = New Axis(chart, True) : AxisY = New Axis(chart, False)
        End Sub
    End Class

    Partial Public Class Legend
        Public Compass As CompassEnum = CompassEnum.East, Visible As Boolean
    End Class

    Partial Public Class ChartTitle
        Public Text As String = ""
    End Class

    Partial Public Class AttachMethodData
        Public X As Double, Y As Double
    End Class

    Partial Public Class ChartLabel
        Public Text As String = "", Compass As LabelCompassEnum, Visible As Boolean
        Public ReadOnly Style As New ChartStyle, AttachMethodData As New AttachMethodData
    End Class

    Partial Public Class ChartLabelsCollection
        Friend ReadOnly List As New List(Of ChartLabel)
        Public Function AddNewLabel() As ChartLabel
            Dim l As New ChartLabel
            List.Add(l)
            Return l
        End Function
    End Class

    Partial Public Class ChartLabels
        Public ReadOnly LabelsCollection As New ChartLabelsCollection
    End Class

    Partial Public Class ChartInteraction
        ''' <summary>
        ''' These interaction settings are kept but never read, so the stub gives no mouse zooming,
        ''' scaling, translating or rotating. The ComponentOne chart does these when Enabled is set.
        ''' </summary>
        Public Enabled As Boolean, RotateData As String, ScaleData As String, TranslationData As String, ZoomData As String
    End Class

    Partial Public Class C1Chart
        Inherits Control
        Implements ISupportInitialize

        Public ReadOnly ChartGroups As New ChartGroupsCollection, Legend As New Legend, Header As New ChartTitle
        Public ReadOnly Style As New ChartStyle, ChartLabels As New ChartLabels, Interaction As New ChartInteraction
        Public ReadOnly ChartArea As Area
        ''' <summary>
        ''' PropBag and DataSource are only stored here. The ComponentOne control reads its saved
        ''' layout from PropBag and binds its data through DataSource.
        ''' </summary>
        Public UseAntiAliasedGraphics As Boolean, PropBag As String, DataSource As Object

        Public Sub New()
            ChartArea = New Area(Me)
            For Each g In ChartGroups.List
                g.ChartData.SeriesList.Owner = Me
            Next
            SetStyle(ControlStyles.SupportsTransparentBackColor Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.ResizeRedraw Or ControlStyles.UserPaint, True)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
            Invalidate()
        End Sub

        Private Function Series() As IEnumerable(Of ChartDataSeries)
            ' Only the first chart group is ever read, both for the axis ranges and for drawing.
            ' The ComponentOne chart also plots the second group, against its second Y axis.
            Return ChartGroups(0).ChartData.SeriesList.List
        End Function

        Private Function IsHole(v As Object) As Boolean
            Dim h = ChartGroups(0).ChartData.Hole
            Return v Is Nothing OrElse Not IsNumeric(v) OrElse (h IsNot Nothing AndAlso IsNumeric(h) AndAlso CDbl(v) = CDbl(h))
        End Function

        ' The smallest and largest plotted value on X (or on Y, Y1); 0 to 1 when there is none.
        Friend Function DataRange(onX As Boolean) As Tuple(Of Double, Double)
            Dim vals = Series().SelectMany(Function(s) If(onX, s.X.List, s.Y.List.Concat(s.Y1.List))).Where(Function(v) Not IsHole(v)).Select(Function(v) CDbl(v)).ToList()
            If vals.Count = 0 Then Return Tuple.Create(0.0, 1.0)
            Dim lo = vals.Min(), hi = vals.Max()
            If hi = lo Then hi = lo + 1
            Return Tuple.Create(lo, hi)
        End Function

        Private Shared Function NiceStep(span As Double) As Double
            Dim raw = span / 5, p = Math.Pow(10, Math.Floor(Math.Log10(raw))), m = raw / p
            Return If(m < 1.5, 1, If(m < 3, 2, If(m < 7, 5, 10))) * p
        End Function

        ' Axis range widened to whole steps where it follows the data.
        Private Function Range(a As Axis, ByRef stp As Double) As Tuple(Of Double, Double)
            Dim lo = a.Min, hi = a.Max
            If hi <= lo Then hi = lo + 1
            stp = If(Not a.GridMajor.AutoSpace AndAlso a.GridMajor.Spacing > 0, a.GridMajor.Spacing, If(a.UnitMajor > 0, a.UnitMajor, NiceStep(hi - lo)))
            If a.AutoMin Then lo = Math.Floor(lo / stp) * stp
            If a.AutoMax Then hi = Math.Ceiling(hi / stp) * stp
            If hi <= lo Then hi = lo + stp
            Return Tuple.Create(lo, hi)
        End Function

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim g = e.Graphics
            If UseAntiAliasedGraphics Then g.SmoothingMode = SmoothingMode.AntiAlias
            If Style.BackColor.A > 0 Then g.FillRectangle(New SolidBrush(Style.BackColor), ClientRectangle)
            Dim f = Font, fh = f.GetHeight(g), ca = ChartArea, inv = ca.Inverted
            Dim hAx = If(inv, ca.AxisY, ca.AxisX), vAx = If(inv, ca.AxisX, ca.AxisY)
            Dim r As New RectangleF(ca.Margins.Left, ca.Margins.Top, Width - ca.Margins.Left - ca.Margins.Right - 1, Height - ca.Margins.Top - ca.Margins.Bottom - 1)
            If Header.Text <> "" Then
                g.DrawString(Header.Text, f, Brushes.Black, r.X + (r.Width - g.MeasureString(Header.Text, f).Width) / 2, r.Y)
                r.Y += fh + 2 : r.Height -= fh + 2
            End If
            Dim items = Series().ToList()
            If Legend.Visible AndAlso items.Count > 0 Then
                Dim lc = Legend.Compass, horiz = lc = CompassEnum.South OrElse lc = CompassEnum.North
                Dim lw = 20 + items.Max(Function(s) g.MeasureString(s.Label, f).Width)
                Dim x = If(lc = CompassEnum.East, r.Right - lw, r.X + 4), y = If(lc = CompassEnum.South, r.Bottom - fh, r.Y + 4)
                For Each s In items
                    g.DrawLine(New Pen(s.LineStyle.Color, 2), x, y + fh / 2, x + 14, y + fh / 2)
                    g.DrawString(s.Label, f, Brushes.Black, x + 16, y)
                    If horiz Then x += 24 + g.MeasureString(s.Label, f).Width Else y += fh + 2
                Next
                If horiz Then r.Height -= fh + 4 Else r.Width -= lw + 4
                If lc = CompassEnum.North Then r.Y += fh + 4
                If lc = CompassEnum.West Then r.X += lw + 4
            End If
            ' Room for the numbers and titles of both axes.
            Dim top = hAx.Compass = CompassEnum.North, right = vAx.Compass = CompassEnum.East
            Dim hs As Double, vs As Double, hr = Range(hAx, hs), vr = Range(vAx, vs)
            Dim numW = {vr.Item1, vr.Item2, vr.Item1 + vs}.Max(Function(v) g.MeasureString(Math.Round(v, 10).ToString("G5"), f).Width) + 4
            Dim vTitle = If(vAx.Text <> "", fh + 2, 0), hTitle = If(hAx.Text <> "", fh + 2, 0)
            Dim p As New RectangleF(r.X + If(right, 4, numW + vTitle), r.Y + If(top, fh + hTitle + 2, 6), 0, 0)
            p.Width = r.Right - p.X - If(right, numW + vTitle, 8)
            p.Height = r.Bottom - p.Y - If(top, 4, fh + hTitle + 2)
            If p.Width < 10 OrElse p.Height < 10 Then Return
            Dim px = Function(v As Double) CSng(If(hAx.Reversed, p.Right - (v - hr.Item1) / (hr.Item2 - hr.Item1) * p.Width, p.X + (v - hr.Item1) / (hr.Item2 - hr.Item1) * p.Width))
            Dim py = Function(v As Double) CSng(If(vAx.Reversed, p.Y + (v - vr.Item1) / (vr.Item2 - vr.Item1) * p.Height, p.Bottom - (v - vr.Item1) / (vr.Item2 - vr.Item1) * p.Height))
            Dim pt = Function(x As Double, y As Double) If(inv, New PointF(px(y), py(x)), New PointF(px(x), py(y)))
            If ca.PlotArea.BackColor.A > 0 Then g.FillRectangle(New SolidBrush(ca.PlotArea.BackColor), p)
            Dim clip = g.Clip
            g.SetClip(p)
            For Each z In ca.PlotArea.AlarmZones.Where(Function(a) a.Visible)
                Dim a = pt(z.NearExtent, z.LowerExtent), b = pt(z.FarExtent, z.UpperExtent)
                g.FillRectangle(New SolidBrush(z.BackColor), Math.Min(a.X, b.X), Math.Min(a.Y, b.Y), Math.Abs(b.X - a.X), Math.Abs(b.Y - a.Y))
            Next
            g.Clip = clip
            ' Grid lines and numbers.
            Dim tick = 0
            Dim v0 = hr.Item1
            While v0 <= hr.Item2 + hs / 1000 AndAlso tick < 200
                Dim x = px(v0)
                If hAx.GridMajor.Visible Then g.DrawLine(Pens.LightGray, x, p.Y, x, p.Bottom)
                Dim t = Math.Round(v0, 10).ToString("G5"), w = g.MeasureString(t, f).Width
                g.DrawString(t, f, New SolidBrush(hAx.ForeColor), x - w / 2, If(top, p.Y - fh - 2, p.Bottom + 2))
                v0 += hs : tick += 1
            End While
            v0 = vr.Item1
            While v0 <= vr.Item2 + vs / 1000 AndAlso tick < 400
                Dim y = py(v0)
                If vAx.GridMajor.Visible Then g.DrawLine(Pens.LightGray, p.X, y, p.Right, y)
                Dim t = Math.Round(v0, 10).ToString("G5"), w = g.MeasureString(t, f).Width
                g.DrawString(t, f, New SolidBrush(vAx.ForeColor), If(right, p.Right + 2, p.X - w - 2), y - fh / 2)
                v0 += vs : tick += 1
            End While
            ' The plot area is always outlined here, whatever PlotArea.Boxed holds. The
            ' ComponentOne chart draws this box only when Boxed is set.
            g.DrawRectangle(Pens.Black, p.X, p.Y, p.Width, p.Height)
            ' Axis titles: the vertical one turned to read upwards.
            If hAx.Text <> "" Then
                Dim w = g.MeasureString(hAx.Text, f).Width
                g.DrawString(hAx.Text, f, New SolidBrush(hAx.ForeColor), p.X + (p.Width - w) / 2, If(top, p.Y - 2 * fh - 4, p.Bottom + fh + 2))
            End If
            If vAx.Text <> "" Then
                Dim w = g.MeasureString(vAx.Text, f).Width, st = g.Save()
                g.TranslateTransform(If(right, r.Right - fh, r.X), p.Y + (p.Height + w) / 2)
                g.RotateTransform(-90)
                g.DrawString(vAx.Text, f, New SolidBrush(vAx.ForeColor), 0, 0)
                g.Restore(st)
            End If
            ' Value labels (such as a water level) as a marked line across the plot.
            For Each ax In {hAx, vAx}
                For Each l In ax.ValueLabels.List
                    ' Each value label is drawn as plain text, plus a dashed line when GridLine is
                    ' set. Appearance, MarkerSize and Moveable are ignored, whereas the
                    ' ComponentOne chart can show an arrow marker and lets a moveable label be
                    ' dragged.
                    Dim onX = ax Is ca.AxisX, pen As New Pen(l.Color, 1) With {.DashStyle = DashStyle.Dash}
                    Dim a = If(onX, pt(l.NumericValue, 0), pt(0, l.NumericValue))
                    If ax Is hAx Then
                        If l.GridLine Then g.DrawLine(pen, a.X, p.Y, a.X, p.Bottom)
                        g.DrawString(l.Text, f, New SolidBrush(l.Color), a.X + 2, p.Y + 2)
                    Else
                        If l.GridLine Then g.DrawLine(pen, p.X, a.Y, p.Right, a.Y)
                        g.DrawString(l.Text, f, New SolidBrush(l.Color), p.X + 2, a.Y - fh)
                    End If
                Next
            Next
            g.SetClip(p)
            Dim kind = ChartGroups(0).ChartType
            For Each s In items
                Dim pen As New Pen(s.LineStyle.Color, Math.Max(1, s.LineStyle.Thickness)) With {.DashStyle = CType(s.LineStyle.Pattern, DashStyle)}
                Dim pts As New List(Of PointF), n = Math.Min(s.X.Length, s.Y.Length)
                For i = 0 To n
                    Dim ok = i < n AndAlso Not IsHole(s.X.List(i)) AndAlso Not IsHole(s.Y.List(i))
                    If ok AndAlso kind = Chart2DTypeEnum.HiLo Then
                        If i < s.Y1.Length AndAlso Not IsHole(s.Y1.List(i)) Then g.DrawLine(pen, pt(CDbl(s.X.List(i)), CDbl(s.Y.List(i))), pt(CDbl(s.X.List(i)), CDbl(s.Y1.List(i))))
                        Continue For
                    End If
                    If ok Then
                        Dim q = pt(CDbl(s.X.List(i)), CDbl(s.Y.List(i)))
                        If kind = Chart2DTypeEnum.Step AndAlso pts.Count > 0 Then pts.Add(pt(CDbl(s.X.List(i - 1)), CDbl(s.Y.List(i))))
                        pts.Add(q)
                        Dim z = s.SymbolStyle.Size, sb As New SolidBrush(s.SymbolStyle.Color)
                        If s.SymbolStyle.Shape = SymbolShapeEnum.Circle Then g.FillEllipse(sb, q.X - z / 2.0F, q.Y - z / 2.0F, CSng(z), CSng(z))
                        If s.SymbolStyle.Shape = SymbolShapeEnum.InvertedTri Then g.FillPolygon(sb, {New PointF(q.X - z / 2, q.Y - z / 2), New PointF(q.X + z / 2, q.Y - z / 2), New PointF(q.X, q.Y + z / 2)})
                    ElseIf pts.Count > 0 Then
                        If pts.Count > 1 Then g.DrawLines(pen, pts.ToArray())
                        pts.Clear()
                    End If
                Next
            Next
            g.Clip = clip
            For Each l In ChartLabels.LabelsCollection.List.Where(Function(c) c.Visible AndAlso c.Text <> "")
                Dim lf = If(l.Style.Font, f), st = g.Save()
                g.TranslateTransform(CSng(l.AttachMethodData.X), CSng(Height - l.AttachMethodData.Y))
                If l.Style.Rotation = RotationEnum.Rotate270 Then g.RotateTransform(-90)
                g.DrawString(l.Text, lf, New SolidBrush(l.Style.ForeColor), 0, 0)
                g.Restore(st)
            Next
        End Sub
    End Class

End Namespace
