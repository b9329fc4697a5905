' Stand-in for the ComponentOne grid control (C1.Win.C1FlexGrid), which is not to be had: only the members that the project's files call.
' The cells live in Row objects (row 0 = first fixed row); a virtual-mode DataGridView shows and edits them, one view row per grid row.
Imports System.ComponentModel
Imports System.Drawing.Printing
Imports System.IO

Namespace C1.Win.C1FlexGrid

    Public Enum AllowMergingEnum
        None
        FixedOnly
    End Enum

    Public Enum AllowResizingEnum
        None
        Both
    End Enum

    Public Enum AllowSortingEnum
        None
        Free
    End Enum

    <Flags()> Public Enum ScrollFlags
        None = 0
        AlwaysVisible = 1
        DelayedScroll = 2
    End Enum

    Public Enum SelectionModeEnum
        [Default]
        Cell
        CellRange
        Row
        ListBox
    End Enum

    Public Enum ShowSortPositionEnum
        None
        Auto
    End Enum

    Public Enum VisualStyle
        Custom
        Office2007Blue
    End Enum

    Public Enum TextAlignEnum
        General
        CenterCenter
    End Enum

    <Flags()> Public Enum SortFlags
        None = 0
        Ascending = 1
        Descending = 2
    End Enum

    <Flags()> Public Enum FileFlags
        None = 0
        IncludeFixedCells = 1
        VisibleOnly = 2
        SaveMergedRanges = 4
        LoadMergedRanges = 8
        IncludeMergedRanges = 16
    End Enum

    Public Enum FileFormatEnum
        TextComma
        TextTab
    End Enum

    Namespace Util.BaseControls
        Public Enum BorderStyleEnum
            None
            FixedSingle
        End Enum
    End Namespace

    Partial Public Class RowColEventArgs
        Inherits EventArgs
        Public ReadOnly Row As Integer, Col As Integer
        Public Cancel As Boolean
        Public Sub New(row As Integer, col As Integer)
            Me.Row = row : Me.Col = col
        End Sub
    End Class

    Partial Public Structure CellRange
        Public r1 As Integer, c1 As Integer, r2 As Integer, c2 As Integer
        Public ReadOnly Property IsValid As Boolean
            Get
                Return r1 >= 0 AndAlso c1 >= 0 AndAlso r2 >= r1 AndAlso c2 >= c1
            End Get
        End Property
    End Structure

    Partial Public Class Row
        Friend g As C1FlexGrid, Data As Object() = {}, H As Integer = -1
        ''' <summary>
        ''' In this stub, AllowMerging on a row or a column is stored and never read, so no cells
        ''' merge; in C1FlexGrid it lets equal adjacent cells in that row or column merge into one.
        ''' </summary>
        Public AllowMerging As Boolean
        Friend Sub New(grid As C1FlexGrid)
            g = grid
        End Sub
        Public ReadOnly Property Index As Integer
            Get
                Return g.RowList.IndexOf(Me)
            End Get
        End Property
        Friend Function GetValue(col As Integer) As Object
            If col < 0 OrElse col >= g.ColList.Count Then Throw New ArgumentOutOfRangeException("col")
            Return If(col < Data.Length, Data(col), Nothing)
        End Function
        Friend Sub SetValue(col As Integer, value As Object)
            If col < 0 OrElse col >= g.ColList.Count Then Throw New ArgumentOutOfRangeException("col")
            If col >= Data.Length Then ReDim Preserve Data(g.ColList.Count - 1)
            Data(col) = value
        End Sub
        Default Public Property Item(col As Integer) As Object
            Get
                Return GetValue(col)
            End Get
            Set(value As Object)
                g.SetData(Index, col, value)
            End Set
        End Property
        Default Public Property Item(colKey As String) As Object
            Get
                Return GetValue(g.Cols(colKey).Index)
            End Get
            Set(value As Object)
                g.SetData(Index, g.Cols(colKey).Index, value)
            End Set
        End Property
        Public Property Height As Integer
            Get
                Return If(H > 0, H, g.Rows.DefaultSize)
            End Get
            Set(value As Integer)
                H = value : g.SyncView()
            End Set
        End Property
        Public WriteOnly Property Selected As Boolean
            Set(value As Boolean)
                Dim i = Index
                If i >= g.ViewRows.Count Then Return
                If value Then g.ClearSelection()
                For Each c As DataGridViewCell In g.ViewRows(i).Cells
                    c.Selected = value
                Next
            End Set
        End Property
    End Class

    Partial Public Class Column
        Friend g As C1FlexGrid, Cap As String = "", W As Integer = -1, Vis As Boolean = True
        Public Name As String = "", DataType As Type, Format As String, AllowMerging As Boolean, AllowEditing As Boolean = True
        Public TextAlign As TextAlignEnum, TextAlignFixed As TextAlignEnum
        Friend Sub New(grid As C1FlexGrid)
            g = grid
        End Sub
        Public ReadOnly Property Index As Integer
            Get
                Return g.ColList.IndexOf(Me)
            End Get
        End Property
        ' The caption is the text of the first fixed row, as in the grid it stands in for.
        Public Property Caption As String
            Get
                If g.Rows.Fixed > 0 AndAlso g.RowList.Count > 0 Then Return CStr(g.RowList(0).GetValue(Index))
                Return Cap
            End Get
            Set(value As String)
                Cap = value
                If g.Rows.Fixed > 0 AndAlso g.RowList.Count > 0 Then g.SetData(0, Index, value)
            End Set
        End Property
        Public Property Width As Integer
            Get
                Return If(W > 0, W, 75)
            End Get
            Set(value As Integer)
                W = value : g.SyncView()
            End Set
        End Property
        Public Property Visible As Boolean
            Get
                Return Vis
            End Get
            Set(value As Boolean)
                Vis = value : g.SyncView()
            End Set
        End Property
    End Class

    Partial Public Class RowCollection
        Private g As C1FlexGrid, _fixed As Integer = 1, _size As Integer = 20
        Friend Sub New(grid As C1FlexGrid)
            g = grid
        End Sub
        Default Public ReadOnly Property Item(index As Integer) As Row
            Get
                Return g.RowList(index)
            End Get
        End Property
        ' With AllowAddNew the count includes the new-row template; setting it to n keeps n rows and adds the template.
        Public Property Count As Integer
            Get
                Return g.RowList.Count
            End Get
            Set(value As Integer)
                g.SetRowCount(value)
            End Set
        End Property
        Public Property Fixed As Integer
            Get
                Return _fixed
            End Get
            Set(value As Integer)
                _fixed = value : g.SyncView()
            End Set
        End Property
        ' Never below the font's line height: Mono's grid paints no text in a shorter row.
        Public Property DefaultSize As Integer
            Get
                Return Math.Max(_size, g.Font.Height + 6)
            End Get
            Set(value As Integer)
                _size = value : g.SyncView()
            End Set
        End Property
        ' Adds a row before the new-row template (at the end when there is none).
        Public Function Add() As Row
            Return g.InsertRow(g.DataEnd)
        End Function
        Public Function Add(count As Integer) As Row
            Dim r As Row = Nothing
            For i = 1 To count
                r = g.InsertRow(g.DataEnd, False)
            Next
            g.SyncView()
            Return r
        End Function
        Public Sub RemoveRange(index As Integer, count As Integer)
            For i = Math.Min(index + count, g.DataEnd) - 1 To index Step -1
                g.RowList.RemoveAt(i)
            Next
            g.SyncView()
        End Sub
    End Class

    Partial Public Class ColumnCollection
        Private g As C1FlexGrid, _fixed As Integer = 1
        Friend Sub New(grid As C1FlexGrid)
            g = grid
        End Sub
        Default Public ReadOnly Property Item(index As Integer) As Column
            Get
                Return g.ColList(index)
            End Get
        End Property
        ' A key that names no column throws, as the callers' error handlers expect.
        Default Public ReadOnly Property Item(key As String) As Column
            Get
                For Each c In g.ColList
                    If String.Equals(c.Name, key, StringComparison.OrdinalIgnoreCase) Then Return c
                Next
                Throw New ArgumentException("Column not found: " & key)
            End Get
        End Property
        Public Property Count As Integer
            Get
                Return g.ColList.Count
            End Get
            Set(value As Integer)
                While g.ColList.Count > value
                    g.ColList.RemoveAt(g.ColList.Count - 1)
                End While
                While g.ColList.Count < value
                    g.ColList.Add(New Column(g))
                End While
                For Each r In g.RowList
                    If r.Data.Length > value Then ReDim Preserve r.Data(value - 1)
                Next
                g.SyncView()
            End Set
        End Property
        Public Property Fixed As Integer
            Get
                Return _fixed
            End Get
            Set(value As Integer)
                _fixed = value : g.SyncView()
            End Set
        End Property
        Public Function Add(count As Integer) As Column
            Me.Count += count
            Return g.ColList(g.ColList.Count - 1)
        End Function
    End Class

    Partial Public Class C1FlexGrid
        Inherits DataGridView
        Implements ISupportInitialize

        Friend ReadOnly RowList As New List(Of Row), ColList As New List(Of Column)
        Private _rows As RowCollection, _cols As ColumnCollection, _template As Row
        Private _init As Boolean, _busy As Boolean, _edited As Boolean, _row As Integer = -1, _col As Integer = -1
        Private _selMode As SelectionModeEnum, _colInfo As String

        Public Event AfterEdit As EventHandler(Of RowColEventArgs)
        Public Event CellChanged As EventHandler(Of RowColEventArgs)

        Public AllowEditing As Boolean = True, ExtendLastCol As Boolean
        ''' <summary>
        ''' Apart from AllowDelete, the settings on this line and the three below are stored and
        ''' never read in this stub, so they change nothing; in C1FlexGrid, AllowMerging merges
        ''' adjacent cells with equal content, AllowSorting sorts when a column header is clicked,
        ''' and AutoClipboard copies and pastes with the keyboard.
        ''' </summary>
        Public AllowDelete As Boolean, AllowResizing As AllowResizingEnum, AllowSorting As AllowSortingEnum
        Public AllowMerging As AllowMergingEnum, AutoClipboard As Boolean, AutoResize As Boolean
        Public ScrollOptions As ScrollFlags, ShowCellLabels As Boolean, ShowSortPosition As ShowSortPositionEnum
        Public VisualStyle As VisualStyle, StyleInfo As String
        Public Shadows BorderStyle As Util.BaseControls.BorderStyleEnum

        Public Sub New()
            _rows = New RowCollection(Me) : _cols = New ColumnCollection(Me)
            VirtualMode = True
            ColumnHeadersVisible = False : RowHeadersVisible = False
            AllowUserToAddRows = False : AllowUserToDeleteRows = False : AllowUserToResizeRows = False
            MultiSelect = True
            BackgroundColor = SystemColors.Window
            _init = True
            Cols.Count = 10 : Rows.Count = 50
            _init = False
            SyncView()
        End Sub

        Public ReadOnly Property Rows As RowCollection
            Get
                Return _rows
            End Get
        End Property
        Public ReadOnly Property Cols As ColumnCollection
            Get
                Return _cols
            End Get
        End Property
        Friend ReadOnly Property ViewRows As DataGridViewRowCollection
            Get
                Return MyBase.Rows
            End Get
        End Property

        ' Index after the last data row: the new-row template's index, or Count when there is none.
        Friend ReadOnly Property DataEnd As Integer
            Get
                Return If(_template IsNot Nothing, RowList.Count - 1, RowList.Count)
            End Get
        End Property

        Public Property AllowAddNew As Boolean
            Get
                Return _template IsNot Nothing
            End Get
            Set(value As Boolean)
                If value = AllowAddNew Then Return
                If value Then
                    _template = New Row(Me) : RowList.Add(_template)
                Else
                    RowList.Remove(_template) : _template = Nothing
                End If
                SyncView()
            End Set
        End Property



        Public Shadows Property SelectionMode As SelectionModeEnum
            Get
                Return _selMode
            End Get
            Set(value As SelectionModeEnum)
                _selMode = value
                MyBase.SelectionMode = If(value = SelectionModeEnum.ListBox, DataGridViewSelectionMode.FullRowSelect, DataGridViewSelectionMode.CellSelect)
            End Set
        End Property

        ' Column layout as the designers store it: "N,F,...,Columns:0{Name:"key";Caption:"text";Width:80;}<TAB>1{...}".
        Public Property ColumnInfo As String
            Get
                Return _colInfo
            End Get
            Set(value As String)
                _colInfo = value
                If String.IsNullOrEmpty(value) Then Return
                Dim p = value.IndexOf("Columns:")
                Dim head = If(p < 0, value, value.Substring(0, p)).Split(","c)
                Cols.Count = CInt(Val(head(0)))
                If head.Length > 1 Then Cols.Fixed = CInt(Val(head(1)))
                If p < 0 Then Return
                For Each part In value.Substring(p + 8).Split(ControlChars.Tab)
                    Dim b = part.IndexOf("{"c), e = part.LastIndexOf("}"c)
                    If b < 0 OrElse e < b Then Continue For
                    Dim i = CInt(Val(part.Substring(0, b)))
                    If i < 0 OrElse i >= ColList.Count Then Continue For
                    Dim c = ColList(i)
                    For Each kv In SplitOutsideQuotes(part.Substring(b + 1, e - b - 1))
                        Dim k = kv.IndexOf(":"c)
                        If k < 0 Then Continue For
                        Dim v = kv.Substring(k + 1).Trim()
                        If v.Length >= 2 AndAlso v.StartsWith("""") AndAlso v.EndsWith("""") Then v = v.Substring(1, v.Length - 2)
                        Select Case kv.Substring(0, k).Trim()
                            Case "Name" : c.Name = If(v, "")
                            Case "Caption" : c.Caption = v
                            Case "Width" : c.Width = CInt(Val(v))
                            Case "Visible" : c.Visible = CBool(v)
                            Case "AllowEditing" : c.AllowEditing = CBool(v)
                            Case "DataType" : c.DataType = If(Type.GetType(v), Type.GetType("System." & v))
                        End Select
                    Next
                Next
            End Set
        End Property

        Private Shared Function SplitOutsideQuotes(s As String) As List(Of String)
            Dim parts As New List(Of String), start = 0, q = False
            For i = 0 To s.Length - 1
                If s(i) = """"c Then q = Not q
                If s(i) = ";"c AndAlso Not q Then parts.Add(s.Substring(start, i - start)) : start = i + 1
            Next
            If start < s.Length Then parts.Add(s.Substring(start))
            Return parts
        End Function

        Friend Sub SetRowCount(n As Integer)
            If _template IsNot Nothing Then RowList.Remove(_template)
            Dim wasEmpty = RowList.Count = 0
            While RowList.Count > n
                RowList.RemoveAt(RowList.Count - 1)
            End While
            While RowList.Count < n
                RowList.Add(New Row(Me))
            End While
            If wasEmpty AndAlso n > 0 AndAlso Rows.Fixed > 0 Then
                For Each c In ColList
                    If c.Cap <> "" Then RowList(0).SetValue(c.Index, c.Cap)
                Next
            End If
            If _template IsNot Nothing Then RowList.Add(_template)
            SyncView()
        End Sub

        Friend Function InsertRow(index As Integer, Optional sync As Boolean = True) As Row
            Dim r As New Row(Me)
            RowList.Insert(index, r)
            If sync Then SyncView()
            Return r
        End Function

        Public Function GetData(row As Integer, col As Integer) As Object
            Return RowList(row).GetValue(col)
        End Function
        Public Function GetData(row As Integer, colKey As String) As Object
            Return RowList(row).GetValue(Cols(colKey).Index)
        End Function
        Public Function GetDataDisplay(row As Integer, colKey As String) As String
            Return DisplayText(row, Cols(colKey).Index)
        End Function
        Private Function DisplayText(row As Integer, col As Integer) As String
            Dim v = ColList(col).MapOut(RowList(row).GetValue(col)), f = ColList(col).Format
            If v Is Nothing Then Return ""
            If Not String.IsNullOrEmpty(f) AndAlso TypeOf v Is IFormattable Then Return DirectCast(v, IFormattable).ToString(f, Nothing)
            Return v.ToString()
        End Function

        ' Values are converted to the column's DataType unless coerceType is False.
        Public Function SetData(row As Integer, col As Integer, value As Object) As Boolean
            Return SetData(row, col, value, True)
        End Function
        Public Function SetData(row As Integer, col As Integer, value As Object, coerceType As Boolean) As Boolean
            RowList(row).SetValue(col, If(coerceType, Coerce(col, value), value))
            If Not _busy AndAlso row < MyBase.RowCount AndAlso col < ColumnCount Then InvalidateCell(col, row)
            RaiseEvent CellChanged(Me, New RowColEventArgs(row, col))
            Return True
        End Function
        Public Function SetData(row As Integer, colKey As String, value As Object) As Boolean
            Return SetData(row, Cols(colKey).Index, value)
        End Function

        Default Public Shadows Property Item(row As Integer, col As Integer) As Object
            Get
                Return GetData(row, col)
            End Get
            Set(value As Object)
                SetData(row, col, value)
            End Set
        End Property
        Default Public Shadows Property Item(row As Integer, colKey As String) As Object
            Get
                Return GetData(row, colKey)
            End Get
            Set(value As Object)
                SetData(row, colKey, value)
            End Set
        End Property

        ' Converts a value to the column's DataType; a value that does not convert is kept as given.
        Private Function Coerce(col As Integer, v As Object) As Object
            Dim t = ColList(col).DataType
            v = ColList(col).MapIn(v)
            If v Is Nothing OrElse t Is Nothing OrElse t.IsInstanceOfType(v) Then Return v
            Try
                If t Is GetType(Boolean) Then Return CBool(v)
                If t Is GetType(Double) Then Return CDbl(v)
                If t Is GetType(Single) Then Return CSng(v)
                If t Is GetType(Integer) Then Return CInt(v)
                If t Is GetType(String) Then Return CStr(v)
                Return Convert.ChangeType(v, t)
            Catch
                Return v
            End Try
        End Function

        Public Property Row As Integer
            Get
                Return If(CurrentCell IsNot Nothing, CurrentCell.RowIndex, _row)
            End Get
            Set(value As Integer)
                _row = value : MoveTo(value, Col)
            End Set
        End Property
        Public Property Col As Integer
            Get
                Return If(CurrentCell IsNot Nothing, CurrentCell.ColumnIndex, _col)
            End Get
            Set(value As Integer)
                _col = value : MoveTo(Row, value)
            End Set
        End Property
        Private Sub MoveTo(r As Integer, c As Integer)
            If c < 0 Then c = Math.Min(Cols.Fixed, ColumnCount - 1)
            Try
                If r >= 0 AndAlso r < MyBase.RowCount AndAlso c >= 0 AndAlso c < ColumnCount Then CurrentCell = MyBase.Rows(r).Cells(c)
            Catch
            End Try
        End Sub

        ' The selected block, fixed rows left out; not valid when nothing is selected.
        Public ReadOnly Property Selection As CellRange
            Get
                Dim s As New CellRange With {.r1 = Integer.MaxValue, .c1 = Integer.MaxValue, .r2 = -1, .c2 = -1}
                Dim cells = SelectedCells.Cast(Of DataGridViewCell).ToList()
                If cells.Count = 0 AndAlso CurrentCell IsNot Nothing Then cells.Add(CurrentCell)
                For Each c In cells
                    s.r1 = Math.Min(s.r1, c.RowIndex) : s.r2 = Math.Max(s.r2, c.RowIndex)
                    s.c1 = Math.Min(s.c1, c.ColumnIndex) : s.c2 = Math.Max(s.c2, c.ColumnIndex)
                Next
                s.r1 = Math.Max(s.r1, Rows.Fixed)
                If s.r2 < s.r1 Then s = New CellRange With {.r1 = -1, .c1 = -1, .r2 = -1, .c2 = -1}
                Return s
            End Get
        End Property

        ''' <summary>
        ''' Ends the cell edit in progress, keeping what was typed.
        ''' </summary>
        Public Function FinishEditing() As Boolean
            Return EndEdit()
        End Function

        ' Sorts the data rows (fixed rows and the template stay), numbers by value, other values as text.
        Public Overloads Sub Sort(flags As SortFlags, col As Integer)
            Dim f = Rows.Fixed, n = DataEnd - f
            If n < 2 Then Return
            Dim part = RowList.GetRange(f, n)
            Dim cmp As Comparison(Of Row) =
                Function(a, b)
                    Dim x = a.GetValue(col), y = b.GetValue(col)
                    If x Is Nothing OrElse y Is Nothing Then Return If(x Is Nothing, 1, 0) - If(y Is Nothing, 1, 0)
                    Dim r = If(IsNumeric(x) AndAlso IsNumeric(y), CDbl(x).CompareTo(CDbl(y)), String.Compare(x.ToString(), y.ToString(), StringComparison.CurrentCultureIgnoreCase))
                    Return If((flags And SortFlags.Descending) <> 0, -r, r)
                End Function
            part = part.OrderBy(Function(r) r, Comparer(Of Row).Create(cmp)).ToList()
            RowList.RemoveRange(f, n) : RowList.InsertRange(f, part)
            SyncView()
        End Sub

        Public Sub SaveGrid(fileName As String, format As FileFormatEnum, flags As FileFlags)
            File.WriteAllText(fileName, GridText(If(format = FileFormatEnum.TextComma, ",", ControlChars.Tab), flags))
        End Sub

        ' Saved as tab-delimited text, which spreadsheet programs open.
        Public Sub SaveExcel(fileName As String, sheetName As String, flags As FileFlags)
            ' sheetName is ignored here and no workbook is made; C1FlexGrid's SaveExcel writes an
            ' Excel file whose sheet takes that name.
            File.WriteAllText(fileName, GridText(ControlChars.Tab, flags))
        End Sub

        Private Function CellsToWrite(flags As FileFlags, ByRef cs As List(Of Integer)) As IEnumerable(Of Integer)
            Dim all = (flags And FileFlags.IncludeFixedCells) <> 0, vis = (flags And FileFlags.VisibleOnly) <> 0
            cs = Enumerable.Range(If(all, 0, Cols.Fixed), Math.Max(0, ColList.Count - If(all, 0, Cols.Fixed))).Where(Function(c) Not vis OrElse ColList(c).Visible).ToList()
            Return Enumerable.Range(If(all, 0, Rows.Fixed), Math.Max(0, DataEnd - If(all, 0, Rows.Fixed)))
        End Function

        Private Function GridText(sep As String, flags As FileFlags) As String
            Dim sb As New System.Text.StringBuilder, cs As List(Of Integer) = Nothing
            For Each r In CellsToWrite(flags, cs)
                sb.AppendLine(String.Join(sep, cs.Select(Function(c)
                                                               Dim t = DisplayText(r, c)
                                                               Return If(t.Contains(sep) OrElse t.Contains("""") OrElse t.Contains(vbLf), """" & t.Replace("""", """""") & """", t)
                                                           End Function)))
            Next
            Return sb.ToString()
        End Function

        ' Prints the data rows with the fixed rows, the columns shrunk to the page width; each text at a point, as
        ' Mono's printer surface drops text laid out in a rectangle.
        Public Sub PrintGrid(docName As String)
            Dim cs As List(Of Integer) = Nothing, rows = CellsToWrite(FileFlags.IncludeFixedCells Or FileFlags.VisibleOnly, cs).ToList(), nxt = 0
            Using doc As New PrintDocument()
                doc.DocumentName = docName
                AddHandler doc.PrintPage,
                    Sub(s, e)
                        Dim b = e.MarginBounds, total = Math.Max(1, cs.Sum(Function(c) ColList(c).Width))
                        Dim k = Math.Min(1.0F, CSng(b.Width / total)), h = Font.GetHeight(e.Graphics) + 4, y As Single = b.Top
                        While nxt < rows.Count AndAlso y + h <= b.Bottom
                            Dim x As Single = b.Left
                            For Each c In cs
                                Dim rc As New RectangleF(x, y, ColList(c).Width * k, h)
                                e.Graphics.DrawRectangle(Pens.Gray, rc.X, rc.Y, rc.Width, rc.Height)
                                e.Graphics.DrawString(DisplayText(rows(nxt), c), Font, Brushes.Black, rc.X, rc.Y)
                                x += rc.Width
                            Next
                            y += h : nxt += 1
                        End While
                        e.HasMorePages = nxt < rows.Count
                    End Sub
                doc.Print()
            End Using
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            _init = True
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
            _init = False : SyncView()
        End Sub

        ' Brings the view (rows, columns, fixed cells, sizes) in line with the model.
        Friend Sub SyncView()
            If _init OrElse _busy Then Return
            _busy = True
            Try
                Dim nc = ColList.Count, nr = If(nc = 0, 0, RowList.Count)
                If MyBase.RowCount > nr Then MyBase.RowCount = nr
                If ColumnCount <> nc Then ColumnCount = nc
                SyncMappedColumns()
                If MyBase.RowCount <> nr Then MyBase.RowCount = nr
                RowTemplate.Height = Rows.DefaultSize
                For c = 0 To nc - 1
                    Dim m = ColList(c), v = Columns(c), fx = c < Cols.Fixed
                    v.SortMode = DataGridViewColumnSortMode.NotSortable
                    v.Visible = m.Visible : v.Width = m.Width : v.Frozen = fx
                Next
                For r = 0 To nr - 1
                    Dim m = RowList(r), fx = r < Rows.Fixed
                    If fx OrElse m.H > 0 OrElse ViewRows(r).Height <> Rows.DefaultSize Then
                        Dim v = ViewRows(r)
                        v.Height = m.Height : v.Frozen = fx
                        v.DefaultCellStyle.WrapMode = If(fx, DataGridViewTriState.True, DataGridViewTriState.NotSet)
                    End If
                Next
                FillLastCol()
                If CurrentCell Is Nothing OrElse CurrentCell.RowIndex < Rows.Fixed OrElse CurrentCell.ColumnIndex < Cols.Fixed Then MoveTo(Rows.Fixed, Cols.Fixed)
            Finally
                _busy = False
            End Try
            Invalidate()
        End Sub

        ' ExtendLastCol: the last visible column takes up the width that the others leave.
        Private Sub FillLastCol()
            Dim last = ColList.FindLastIndex(Function(c) c.Visible)
            If Not ExtendLastCol OrElse last < 0 OrElse last >= ColumnCount Then Return
            Dim rest = ClientSize.Width - 2 - ColList.Where(Function(c, i) c.Visible AndAlso i <> last).Sum(Function(c) c.Width)
            If Controls.OfType(Of VScrollBar).Any(Function(b) b.Visible) Then rest -= SystemInformation.VerticalScrollBarWidth
            Columns(last).Width = Math.Max(ColList(last).Width, rest)
        End Sub

        Protected Overrides Sub OnSizeChanged(e As EventArgs)
            MyBase.OnSizeChanged(e)
            If Not _busy Then FillLastCol()
        End Sub

        ' Fixed cells look like headers; Format and TextAlign apply to the shown text.
        Protected Overrides Sub OnCellFormatting(e As DataGridViewCellFormattingEventArgs)
            MyBase.OnCellFormatting(e)
            If e.RowIndex < 0 OrElse e.RowIndex >= RowList.Count OrElse e.ColumnIndex >= ColList.Count Then Return
            Dim c = ColList(e.ColumnIndex), fr = e.RowIndex < Rows.Fixed, fx = fr OrElse e.ColumnIndex < Cols.Fixed
            If fx Then
                e.CellStyle.BackColor = SystemColors.Control : e.CellStyle.SelectionBackColor = SystemColors.Control
                e.CellStyle.SelectionForeColor = SystemColors.ControlText
            End If
            If fr OrElse If(fx, c.TextAlignFixed, c.TextAlign) = TextAlignEnum.CenterCenter Then e.CellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            e.Value = DisplayText(e.RowIndex, e.ColumnIndex) : e.FormattingApplied = True
        End Sub

        Protected Overrides Sub OnCellValueNeeded(e As DataGridViewCellValueEventArgs)
            If e.RowIndex < RowList.Count AndAlso e.ColumnIndex < ColList.Count Then e.Value = ColList(e.ColumnIndex).MapOut(RowList(e.RowIndex).GetValue(e.ColumnIndex))
            MyBase.OnCellValueNeeded(e)
        End Sub

        ' A typed value is stored (blank as Nothing, converted to the column's DataType); typing into the template makes it a data row.
        Protected Overrides Sub OnCellValuePushed(e As DataGridViewCellValueEventArgs)
            MyBase.OnCellValuePushed(e)
            If e.RowIndex >= RowList.Count OrElse e.ColumnIndex >= ColList.Count Then Return
            Dim v = e.Value
            If TypeOf v Is DBNull OrElse (TypeOf v Is String AndAlso CStr(v) = "") Then v = Nothing
            If RowList(e.RowIndex) Is _template AndAlso v IsNot Nothing Then
                _template = New Row(Me) : RowList.Add(_template)
                BeginInvoke(New MethodInvoker(AddressOf SyncView))
            End If
            SetData(e.RowIndex, e.ColumnIndex, v)
            _edited = True
        End Sub

        ' Fixed cells, and cells that AllowEditing (grid or column) refuses, open no editor.
        Protected Overrides Sub OnCellBeginEdit(e As DataGridViewCellCancelEventArgs)
            If Not AllowEditing OrElse e.RowIndex < Rows.Fixed OrElse e.ColumnIndex < Cols.Fixed OrElse Not ColList(e.ColumnIndex).AllowEditing Then e.Cancel = True
            MyBase.OnCellBeginEdit(e)
        End Sub

        Protected Overrides Sub OnCellEndEdit(e As DataGridViewCellEventArgs)
            MyBase.OnCellEndEdit(e)
            If _edited Then
                _edited = False
                RaiseEvent AfterEdit(Me, New RowColEventArgs(e.RowIndex, e.ColumnIndex))
            End If
        End Sub

        ' Text that does not convert to the column's DataType is refused and the editor stays open.
        Protected Overrides Sub OnCellValidating(e As DataGridViewCellValidatingEventArgs)
            MyBase.OnCellValidating(e)
            If Not IsCurrentCellInEditMode OrElse e.ColumnIndex >= ColList.Count Then Return
            Dim t = ColList(e.ColumnIndex).DataType, s = CStr(e.FormattedValue)
            If t Is Nothing OrElse t Is GetType(String) OrElse String.IsNullOrEmpty(s) Then Return
            If Coerce(e.ColumnIndex, s) Is s Then e.Cancel = True
        End Sub

        ' Del removes the selected data rows when rows are selected as a list and AllowDelete is set.
        ' A right click (the table menu) starts no edit, as in the C1 grid: the grid stays the active control.
        Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
            If e.Button <> MouseButtons.Right Then MyBase.OnMouseDown(e)
        End Sub

        Protected Overrides Sub OnKeyDown(e As KeyEventArgs)
            If e.KeyCode = Keys.Delete AndAlso AllowDelete AndAlso _selMode = SelectionModeEnum.ListBox AndAlso Not IsCurrentCellInEditMode Then
                Dim idx = SelectedRows.Cast(Of DataGridViewRow).Select(Function(r) r.Index).Where(Function(i) i >= Rows.Fixed AndAlso i < DataEnd).OrderByDescending(Function(i) i).ToList()
                For Each i In idx
                    RowList.RemoveAt(i)
                Next
                SyncView() : e.Handled = True : Return
            End If
            MyBase.OnKeyDown(e)
        End Sub
    End Class

End Namespace
