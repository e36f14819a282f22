' Stand-in for the ComponentOne C1FlexGrid control, written from its callers in src/ (frmLicense,
' frmExport, frmImportExcel, frmChart, Project), for BelbeVan's build and tests on Mono. It has only
' what they use: a drawn, scrollable, selectable (not editable) grid of cells, Excel files through
' NPOI, comma-separated text, XML and printing.
Imports System.ComponentModel
Imports System.Drawing.Printing
Imports System.Globalization
Imports System.IO
Imports System.Linq
Imports System.Text
Imports NPOI.SS.UserModel

Namespace Global.C1.Win.C1FlexGrid.Util.BaseControls
    Public Enum BorderStyleEnum
        None
        Light3D
    End Enum
End Namespace

Namespace Global.C1.Win.C1FlexGrid
    Public Enum AllowSortingEnum
        None
    End Enum
    Public Enum AllowDraggingEnum
        None
    End Enum
    Public Enum AutoSearchEnum
        FromTop
    End Enum
    <Flags> Public Enum EditFlags
        None = 0
    End Enum
    Public Enum FocusRectEnum
        None
    End Enum
    Public Enum ShowSortPositionEnum
        None
    End Enum
    Public Enum FileFormatEnum
        TextComma
    End Enum
    ' When the selection is highlighted (Always is the default).
    Public Enum HighLightEnum
        Never
        WithFocus
        Always
    End Enum
    ' CellRange (the default) highlights the selected cells, Row and RowRange whole rows.
    Public Enum SelectionModeEnum
        CellRange
        Row
        RowRange
    End Enum
    ' Colour of the fixed (header) cells: grey for System, light blue for Office2007Blue.
    Public Enum VisualStyle
        System
        Office2007Blue
    End Enum
    ' GeneralCenter (the default) puts numbers right and other values left.
    Public Enum TextAlignEnum
        GeneralCenter
        CenterCenter
    End Enum
    <Flags> Public Enum FileFlags
        None = 0
        IncludeFixedCells = 1
        VisibleOnly = 8
        SaveMergedRanges = 16   ' accepted; the grid has no merged ranges
        AsDisplayed = 32
    End Enum
    <Flags> Public Enum PrintGridFlags
        None = 0
        FitToPageWidth = 2
        FitToPage = 4
        ShowPreviewDialog = 8
        ShowPrintDialog = 16
    End Enum

    Public Class Column
        Public Property Name As String = ""       ' found case-insensitively by SetData and Rows(i)(name)
        Public Property Width As Integer = 75     ' pixels
        Public Property TextAlign As TextAlignEnum
        Public Property Format As String = ""     ' .NET format such as "N3", for numeric cells
    End Class

    Public Class Row
        Private ReadOnly _g As C1FlexGrid, _r As Integer

        Friend Sub New(g As C1FlexGrid, r As Integer)
            _g = g : _r = r
        End Sub

        Default Public Property Item(col As Integer) As Object
            Get
                Return _g.GetData(_r, col)
            End Get
            Set(value As Object)
                _g.SetData(_r, col, value)
            End Set
        End Property

        Default Public Property Item(colName As String) As Object
            Get
                Return _g.GetData(_r, _g.ColIndex(colName))
            End Get
            Set(value As Object)
                _g.SetData(_r, colName, value)
            End Set
        End Property
    End Class

    Public Class RowCollection
        Private ReadOnly _g As C1FlexGrid

        Friend Sub New(g As C1FlexGrid)
            _g = g
        End Sub

        Public Property Fixed As Integer = 1
        Public Property DefaultSize As Integer = 18   ' row height in pixels

        ' Growing keeps the cells, shrinking drops them.
        Public Property Count As Integer
            Get
                Return _g.RowCount
            End Get
            Set(value As Integer)
                _g.SetSize(value, _g.ColCount)
            End Set
        End Property

        Default Public ReadOnly Property Item(index As Integer) As Row
            Get
                If index < 0 OrElse index >= Count Then Throw New ArgumentOutOfRangeException("index")
                Return New Row(_g, index)
            End Get
        End Property
    End Class

    Public Class ColumnCollection
        Private ReadOnly _g As C1FlexGrid

        Friend Sub New(g As C1FlexGrid)
            _g = g
        End Sub

        Public Property Fixed As Integer = 1

        Public Property Count As Integer
            Get
                Return _g.ColCount
            End Get
            Set(value As Integer)
                _g.SetSize(_g.RowCount, value)
            End Set
        End Property

        ' Handing out a column may lead to a change of it, so the grid repaints.
        Default Public ReadOnly Property Item(index As Integer) As Column
            Get
                _g.Invalidate()
                Return _g.ColList(index)
            End Get
        End Property
    End Class

    Public Class C1FlexGrid
        Inherits Control
        Implements ISupportInitialize

        Private ReadOnly _cells As New List(Of List(Of Object))
        Friend ReadOnly ColList As New List(Of Column)
        Private ReadOnly _vsb As New VScrollBar, _hsb As New HScrollBar
        Private _needV, _needH, _dragging As Boolean   ' _need*: scrollbar shown (Visible is False until the form shows)
        Private _selR1 As Integer = -1, _selC1, _selR2, _selC2 As Integer

        Public Sub New()
            SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.UserPaint _
                     Or ControlStyles.ResizeRedraw Or ControlStyles.Selectable, True)
            Rows = New RowCollection(Me) : Cols = New ColumnCollection(Me)
            For Each sb As ScrollBar In {_vsb, _hsb}
                sb.Visible = False : sb.TabStop = False
                AddHandler sb.ValueChanged, Sub() Invalidate()
                Controls.Add(sb)
            Next
            AddHandler GotFocus, Sub() Invalidate()
            AddHandler LostFocus, Sub() Invalidate()
            AddHandler MouseUp, Sub() _dragging = False
            SetSize(10, 5)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            Invalidate()
        End Sub

        ' Designer settings; the drawing reads them at each paint, the rest are only kept.
        Public Property AllowEditing As Boolean = True
        Public Property AllowSorting As AllowSortingEnum
        Public Property AllowDragging As AllowDraggingEnum
        Public Property AllowDelete As Boolean
        Public Property AutoClipboard As Boolean
        Public Property AutoSearch As AutoSearchEnum
        Public Property EditOptions As EditFlags
        Public Property FocusRect As FocusRectEnum
        Public Property ShowSortPosition As ShowSortPositionEnum
        Public Property StyleInfo As String = ""
        Public Property BorderStyle As Util.BaseControls.BorderStyleEnum = Util.BaseControls.BorderStyleEnum.Light3D
        Public Property ExtendLastCol As Boolean          ' the last column stretches to the right edge
        Public Property HighLight As HighLightEnum = HighLightEnum.Always
        Public Property ScrollBars As System.Windows.Forms.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Public Property SelectionMode As SelectionModeEnum
        Public Property VisualStyle As Global.C1.Win.C1FlexGrid.VisualStyle
        Public ReadOnly Property Rows As RowCollection
        Public ReadOnly Property Cols As ColumnCollection

        ' The column layout, as a form's .resx stores it ("dgData.ColumnInfo") for
        ' ComponentResourceManager.ApplyResources to set:
        '   "<colCount>,<fixedCols>|<name>:<caption>|<name>:<caption>|..."
        ' with one "name:caption" entry per column from column 0. Either part may be empty; the name
        ' ends at the first ":" and neither may hold "|". It sets Cols.Count, Cols.Fixed, each
        ' Cols(i).Name and each caption into row 0 (GetData(0, i)); a missing entry clears both.
        ' Example: "3,1|:#|z:Depth (m)|v:Vs (m/s)" gives 3 columns, 1 of them fixed, with captions
        ' "#", "Depth (m)" and "Vs (m/s)", columns 1 and 2 named "z" and "v".
        <Browsable(True), Localizable(True)>
        Public Property ColumnInfo As String
            Get
                Return ColCount & "," & Cols.Fixed & String.Concat(ColList.Select(
                    Function(c, i) "|" & c.Name & ":" & If(RowCount > 0, Convert.ToString(_cells(0)(i)), "")))
            End Get
            Set(value As String)
                If String.IsNullOrEmpty(value) Then Return
                Dim parts = value.Split("|"c), head = parts(0).Split(","c)
                Dim n = Integer.Parse(head(0).Trim(), CultureInfo.InvariantCulture)
                SetSize(Math.Max(RowCount, 1), n)
                If head.Length > 1 Then Cols.Fixed = Integer.Parse(head(1).Trim(), CultureInfo.InvariantCulture)
                For c = 0 To n - 1
                    Dim entry = If(c + 1 < parts.Length, parts(c + 1), ""), k = entry.IndexOf(":"c)
                    ColList(c).Name = If(k < 0, entry, entry.Substring(0, k))
                    _cells(0)(c) = If(k < 0 OrElse k = entry.Length - 1, Nothing, entry.Substring(k + 1))
                Next
            End Set
        End Property

#Region "Data"
        Friend Function RowCount() As Integer
            Return _cells.Count
        End Function

        Friend Function ColCount() As Integer
            Return ColList.Count
        End Function

        ' FR and FC: the fixed rows and columns actually present.
        Private Function FR() As Integer
            Return Math.Min(Rows.Fixed, RowCount)
        End Function

        Private Function FC() As Integer
            Return Math.Min(Cols.Fixed, ColCount)
        End Function

        Friend Sub SetSize(nRows As Integer, nCols As Integer)
            nRows = Math.Max(0, nRows) : nCols = Math.Max(0, nCols)
            If RowCount > nRows Then _cells.RemoveRange(nRows, RowCount - nRows)
            While RowCount < nRows : _cells.Add(New List(Of Object)) : End While
            If ColCount > nCols Then ColList.RemoveRange(nCols, ColCount - nCols)
            While ColCount < nCols : ColList.Add(New Column) : End While
            For Each cells In _cells
                If cells.Count > nCols Then cells.RemoveRange(nCols, cells.Count - nCols)
                While cells.Count < nCols : cells.Add(Nothing) : End While
            Next
            Invalidate()
        End Sub

        Friend Function ColIndex(colName As String) As Integer
            Dim c = ColList.FindIndex(Function(x) String.Equals(x.Name, colName, StringComparison.OrdinalIgnoreCase))
            If c < 0 Then Throw New ArgumentException("No column named '" & colName & "'.")
            Return c
        End Function

        ' The cell's value, Nothing for an empty cell.
        Public Function GetData(row As Integer, col As Integer) As Object
            Return _cells(row)(col)
        End Function

        Public Function SetData(row As Integer, col As Integer, value As Object) As Boolean
            _cells(row)(col) = value
            Invalidate()
            Return True
        End Function

        Public Function SetData(row As Integer, colName As String, value As Object) As Boolean
            Return SetData(row, ColIndex(colName), value)
        End Function

        Private Shared Function IsNumber(v As Object) As Boolean
            Dim t = Convert.GetTypeCode(v)
            Return t >= TypeCode.SByte AndAlso t <= TypeCode.Decimal
        End Function

        ' The cell as text; formatted applies the column's Format to numbers.
        Private Function CellText(r As Integer, c As Integer, formatted As Boolean) As String
            Dim v = _cells(r)(c)
            If formatted AndAlso ColList(c).Format <> "" AndAlso IsNumber(v) Then Return DirectCast(v, IFormattable).ToString(ColList(c).Format, Nothing)
            Return Convert.ToString(v)
        End Function
#End Region

#Region "Drawing, scrolling and selection"
        ' The cell area: the client area less the border and the scrollbars.
        Private Function ViewRect() As Rectangle
            Dim b = If(BorderStyle = Util.BaseControls.BorderStyleEnum.None, 0, 1)
            Return New Rectangle(b, b, Math.Max(0, ClientSize.Width - 2 * b - If(_needV, _vsb.Width, 0)),
                                 Math.Max(0, ClientSize.Height - 2 * b - If(_needH, _hsb.Height, 0)))
        End Function

        ' Column widths; with ExtendLastCol the last one fills up to viewWidth.
        Private Function ColWidths(viewWidth As Integer) As Integer()
            Dim w = ColList.Select(Function(c) c.Width).ToArray()
            If ExtendLastCol AndAlso w.Length > 0 Then w(w.Length - 1) += Math.Max(0, viewWidth - w.Sum())
            Return w
        End Function

        Private Function FixedWidth() As Integer
            Return ColList.Take(FC).Sum(Function(c) c.Width)
        End Function

        ' Shows the scrollbars the content needs and sets their ranges (in pixels).
        Private Sub UpdateScrollBars()
            Dim b = If(BorderStyle = Util.BaseControls.BorderStyleEnum.None, 0, 1), h = Rows.DefaultSize
            Dim totH = RowCount * h, totW = ColList.Sum(Function(c) c.Width)
            _needV = False : _needH = False
            For pass = 1 To 2
                _needV = (ScrollBars And System.Windows.Forms.ScrollBars.Vertical) <> 0 AndAlso totH > ClientSize.Height - 2 * b - If(_needH, _hsb.Height, 0)
                _needH = (ScrollBars And System.Windows.Forms.ScrollBars.Horizontal) <> 0 AndAlso totW > ClientSize.Width - 2 * b - If(_needV, _vsb.Width, 0)
            Next
            Dim vp = ViewRect(), fw = FixedWidth()
            _vsb.Visible = _needV : _hsb.Visible = _needH
            _vsb.SetBounds(vp.Right, b, _vsb.Width, vp.Height)
            _hsb.SetBounds(b, vp.Bottom, vp.Width, _hsb.Height)
            SetRange(_vsb, _needV, totH - FR * h, vp.Height - FR * h, h)
            SetRange(_hsb, _needH, totW - fw, vp.Width - fw, 20)
        End Sub

        Private Shared Sub SetRange(sb As ScrollBar, shown As Boolean, content As Integer, view As Integer, smallStep As Integer)
            If Not shown Then sb.Value = 0 : Return
            sb.Maximum = Math.Max(0, content - 1) : sb.LargeChange = Math.Max(1, view) : sb.SmallChange = smallStep
            SetScroll(sb, sb.Value)
        End Sub

        Private Shared Sub SetScroll(sb As ScrollBar, v As Integer)
            sb.Value = Math.Max(0, Math.Min(v, sb.Maximum - sb.LargeChange + 1))
        End Sub

        Private Function IsSelected(r As Integer, c As Integer) As Boolean
            If _selR1 < 0 OrElse HighLight = HighLightEnum.Never OrElse (HighLight = HighLightEnum.WithFocus AndAlso Not ContainsFocus) Then Return False
            If r < Math.Min(_selR1, _selR2) OrElse r > Math.Max(_selR1, _selR2) Then Return False
            Return SelectionMode <> SelectionModeEnum.CellRange OrElse (c >= Math.Min(_selC1, _selC2) AndAlso c <= Math.Max(_selC1, _selC2))
        End Function

        ' One cell: fixed cells as grey (or blue) headers, the others in BackColor (white on paper).
        Private Sub DrawCell(g As Graphics, rc As Rectangle, r As Integer, c As Integer, selected As Boolean, onPaper As Boolean)
            Dim isFixed = r < FR OrElse c < FC
            Dim back = If(isFixed, If(VisualStyle = Global.C1.Win.C1FlexGrid.VisualStyle.Office2007Blue, Color.FromArgb(213, 226, 243), SystemColors.Control),
                          If(selected, SystemColors.Highlight, If(onPaper, Color.White, BackColor)))
            Dim fore = If(isFixed, SystemColors.ControlText, If(selected, SystemColors.HighlightText, If(onPaper, Color.Black, ForeColor)))
            Using br As New SolidBrush(back), p As New Pen(If(isFixed, SystemColors.ControlDark, Color.LightGray))
                g.FillRectangle(br, rc)
                g.DrawLines(p, {New Point(rc.Right - 1, rc.Top), New Point(rc.Right - 1, rc.Bottom - 1), New Point(rc.Left, rc.Bottom - 1)})
            End Using
            Dim txt = CellText(r, c, True)
            If txt = "" OrElse rc.Width < 6 Then Return
            Using sf As New StringFormat(StringFormatFlags.NoWrap), br As New SolidBrush(fore)
                sf.LineAlignment = StringAlignment.Center : sf.Trimming = StringTrimming.EllipsisCharacter
                sf.Alignment = If(isFixed OrElse ColList(c).TextAlign = TextAlignEnum.CenterCenter, StringAlignment.Center,
                                  If(IsNumber(_cells(r)(c)), StringAlignment.Far, StringAlignment.Near))
                g.DrawString(txt, Font, br, RectangleF.FromLTRB(rc.Left + 2, rc.Top, rc.Right - 3, rc.Bottom - 1), sf)
            End Using
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            UpdateScrollBars()
            Dim g = e.Graphics, vp = ViewRect(), h = Rows.DefaultSize
            Dim w = ColWidths(vp.Width), fw = FixedWidth(), fh = FR * h
            g.Clear(BackColor)
            ' Four regions: scrolling cells, fixed rows, fixed columns and the fixed corner.
            For pass = 0 To 3
                Dim fixRows = (pass And 2) <> 0, fixCols = (pass And 1) <> 0
                Dim clip = Rectangle.Intersect(vp, Rectangle.FromLTRB(If(fixCols, 0, vp.Left + fw), If(fixRows, 0, vp.Top + fh),
                                                                      If(fixCols, vp.Left + fw, vp.Right), If(fixRows, vp.Top + fh, vp.Bottom)))
                If clip.Width <= 0 OrElse clip.Height <= 0 Then Continue For
                g.SetClip(clip)
                For r = If(fixRows, 0, FR + _vsb.Value \ h) To If(fixRows, FR, RowCount) - 1
                    Dim y = If(fixRows, vp.Top + r * h, vp.Top + fh + (r - FR) * h - _vsb.Value)
                    If y >= clip.Bottom Then Exit For
                    Dim x = If(fixCols, vp.Left, vp.Left + fw - _hsb.Value)
                    For c = If(fixCols, 0, FC) To If(fixCols, FC, ColCount) - 1
                        If x >= clip.Right Then Exit For
                        If x + w(c) > clip.Left Then DrawCell(g, New Rectangle(x, y, w(c), h), r, c, IsSelected(r, c), False)
                        x += w(c)
                    Next
                Next
            Next
            g.ResetClip()
            If _needV AndAlso _needH Then g.FillRectangle(SystemBrushes.Control, vp.Right, vp.Bottom, _vsb.Width, _hsb.Height)
            If vp.Left > 0 Then g.DrawRectangle(SystemPens.ControlDark, 0, 0, ClientSize.Width - 1, ClientSize.Height - 1)
        End Sub

        ' The cell under a point; False outside the cells.
        Private Function HitTest(pt As Point, ByRef row As Integer, ByRef col As Integer) As Boolean
            UpdateScrollBars()
            Dim vp = ViewRect(), h = Rows.DefaultSize, fh = FR * h, w = ColWidths(vp.Width)
            If Not vp.Contains(pt) Then Return False
            Dim y = pt.Y - vp.Top, x = pt.X - vp.Left
            row = If(y < fh, y \ h, FR + (y - fh + _vsb.Value) \ h)
            If x >= FixedWidth() Then x += _hsb.Value
            col = 0
            While col < ColCount AndAlso x >= w(col)
                x -= w(col) : col += 1
            End While
            Return row < RowCount AndAlso col < ColCount
        End Function

        ' A click selects a cell (its row in the Row modes); shift-click or dragging extends the range.
        Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
            MyBase.OnMouseDown(e)
            Focus()
            Dim r, c As Integer
            If e.Button <> MouseButtons.Left OrElse Not HitTest(e.Location, r, c) OrElse r < FR Then Return
            c = Math.Max(c, Math.Min(FC, ColCount - 1))
            If (ModifierKeys And Keys.Shift) = 0 OrElse _selR1 < 0 OrElse SelectionMode = SelectionModeEnum.Row Then _selR1 = r : _selC1 = c
            _selR2 = r : _selC2 = c : _dragging = True
            Invalidate()
        End Sub

        Protected Overrides Sub OnMouseMove(e As MouseEventArgs)
            MyBase.OnMouseMove(e)
            Dim r, c As Integer
            If Not _dragging OrElse SelectionMode = SelectionModeEnum.Row OrElse Not HitTest(e.Location, r, c) Then Return
            _selR2 = Math.Max(r, FR) : _selC2 = Math.Max(c, Math.Min(FC, ColCount - 1))
            Invalidate()
        End Sub

        Protected Overrides Sub OnMouseWheel(e As MouseEventArgs)
            MyBase.OnMouseWheel(e)
            UpdateScrollBars()
            If _needV Then SetScroll(_vsb, _vsb.Value - Math.Sign(e.Delta) * 3 * Rows.DefaultSize)
        End Sub

        ' Selects the range from (row1, col1) to (row2, col2); show scrolls it into view.
        Public Overloads Sub [Select](row1 As Integer, col1 As Integer, row2 As Integer, col2 As Integer, show As Boolean)
            _selR1 = row1 : _selC1 = col1 : _selR2 = row2 : _selC2 = col2
            If show Then UpdateScrollBars() : ShowCell(row2, col2) : ShowCell(row1, col1)
            Invalidate()
        End Sub

        Private Sub ShowCell(r As Integer, c As Integer)
            Dim vp = ViewRect(), h = Rows.DefaultSize
            If _needV AndAlso r >= FR Then ScrollTo(_vsb, (r - FR) * h, h, vp.Height - FR * h)
            If _needH AndAlso c >= FC AndAlso c < ColCount Then
                ScrollTo(_hsb, ColList.Skip(FC).Take(c - FC).Sum(Function(x) x.Width), ColList(c).Width, vp.Width - FixedWidth())
            End If
        End Sub

        ' Scrolls the least that shows size pixels from start in a view of view pixels.
        Private Shared Sub ScrollTo(sb As ScrollBar, start As Integer, size As Integer, view As Integer)
            If start < sb.Value Then
                SetScroll(sb, start)
            ElseIf start + size > sb.Value + view Then
                SetScroll(sb, start + size - view)
            End If
        End Sub
#End Region

#Region "Files"
        Private Shared Function IsXlsx(fileName As String) As Boolean
            Return Path.GetExtension(fileName).ToLowerInvariant() Like ".xls[xm]"
        End Function

        Private Shared Function OpenBook(fileName As String) As IWorkbook
            Using fs As New FileStream(fileName, FileMode.Open, FileAccess.Read, FileShare.ReadWrite)
                If IsXlsx(fileName) Then Return New NPOI.XSSF.UserModel.XSSFWorkbook(fs)
                Return New NPOI.HSSF.UserModel.HSSFWorkbook(fs)
            End Using
        End Function

        ' The sheet names of an .xls or .xlsx file.
        Public Function LoadExcelSheetNames(fileName As String) As String()
            Dim wb = OpenBook(fileName)
            Return Enumerable.Range(0, wb.NumberOfSheets).Select(Function(i) wb.GetSheetName(i)).ToArray()
        End Function

        ' Sheet row r, column c (0-based) go to grid row r + 1, column c + 1; row 0 gets the column
        ' numbers "1", "2", ... and column 0 the row numbers. VisibleOnly leaves hidden rows and columns
        ' out (later ones move up or left); AsDisplayed keeps each cell's displayed text, otherwise
        ' numbers load as Double, text as String and formulas as their cached value.
        Public Sub LoadExcel(fileName As String, sheetName As String, flags As FileFlags)
            Dim wb = OpenBook(fileName), sh = wb.GetSheet(sheetName)
            If sh Is Nothing Then Throw New ArgumentException("Sheet '" & sheetName & "' not found in " & fileName & ".")
            Dim visibleOnly = (flags And FileFlags.VisibleOnly) <> 0, asShown = (flags And FileFlags.AsDisplayed) <> 0
            Dim srcRows As New List(Of IRow), srcCols As New List(Of Integer), lastCol = -1
            For r = 0 To If(sh.PhysicalNumberOfRows > 0, sh.LastRowNum, -1)
                Dim rw = sh.GetRow(r)
                If visibleOnly AndAlso rw IsNot Nothing AndAlso rw.ZeroHeight Then Continue For
                srcRows.Add(rw)
                If rw IsNot Nothing Then lastCol = Math.Max(lastCol, rw.LastCellNum - 1)
            Next
            For c = 0 To lastCol
                If Not (visibleOnly AndAlso sh.IsColumnHidden(c)) Then srcCols.Add(c)
            Next
            Dim fmt As New DataFormatter(CultureInfo.CurrentCulture), ev = wb.GetCreationHelper().CreateFormulaEvaluator()
            _cells.Clear() : ColList.Clear() : Rows.Fixed = 1 : Cols.Fixed = 1 : _selR1 = -1 : _vsb.Value = 0 : _hsb.Value = 0
            SetSize(srcRows.Count + 1, srcCols.Count + 1)
            For c = 1 To srcCols.Count : _cells(0)(c) = CStr(c) : Next
            For r = 1 To srcRows.Count
                _cells(r)(0) = CStr(r)
                For c = 1 To srcCols.Count
                    Dim cell = srcRows(r - 1)?.GetCell(srcCols(c - 1))
                    If cell IsNot Nothing Then _cells(r)(c) = ExcelValue(cell, asShown, fmt, ev)
                Next
            Next
        End Sub

        Private Shared Function ExcelValue(cell As ICell, asShown As Boolean, fmt As DataFormatter, ev As IFormulaEvaluator) As Object
            If asShown Then
                Dim s As String
                Try
                    s = fmt.FormatCellValue(cell, ev)
                Catch ex As Exception   ' a formula NPOI cannot evaluate: its cached value
                    s = Convert.ToString(ExcelValue(cell, False, fmt, ev))
                End Try
                Return If(s = "", Nothing, s)
            End If
            Dim t = If(cell.CellType = CellType.Formula, cell.CachedFormulaResultType, cell.CellType)
            Select Case t
                Case CellType.Numeric : Return cell.NumericCellValue
                Case CellType.String : Return If(cell.StringCellValue = "", Nothing, cell.StringCellValue)
                Case CellType.Boolean : Return cell.BooleanCellValue
            End Select
            Return Nothing
        End Function

        ' Writes one sheet of an .xls (.xlsx when the name says so). Without IncludeFixedCells, cell
        ' (Rows.Fixed, Cols.Fixed) goes to A1. Numbers are written as numbers and other values as
        ' text; with AsDisplayed, numbers of a column with a Format as the formatted text.
        Public Sub SaveExcel(fileName As String, sheetName As String, flags As FileFlags)
            Dim wb As IWorkbook
            If IsXlsx(fileName) Then wb = New NPOI.XSSF.UserModel.XSSFWorkbook() Else wb = New NPOI.HSSF.UserModel.HSSFWorkbook()
            Dim sh = wb.CreateSheet(NPOI.SS.Util.WorkbookUtil.CreateSafeSheetName(sheetName))
            Dim asShown = (flags And FileFlags.AsDisplayed) <> 0, all = (flags And FileFlags.IncludeFixedCells) <> 0
            Dim r0 = If(all, 0, FR), c0 = If(all, 0, FC)
            For r = r0 To RowCount - 1
                Dim rw = sh.CreateRow(r - r0)
                For c = c0 To ColCount - 1
                    Dim v = _cells(r)(c)
                    If v Is Nothing Then Continue For
                    If IsNumber(v) AndAlso Not (asShown AndAlso ColList(c).Format <> "") Then
                        rw.CreateCell(c - c0).SetCellValue(CDbl(v))
                    Else
                        rw.CreateCell(c - c0).SetCellValue(CellText(r, c, asShown))
                    End If
                Next
            Next
            Using fs As New FileStream(fileName, FileMode.Create, FileAccess.Write)
                wb.Write(fs)
            End Using
        End Sub

        ' Comma-separated text, one line per row; a field with a comma, quote or line break is quoted.
        Public Sub SaveGrid(fileName As String, format As FileFormatEnum, flags As FileFlags)
            Dim asShown = (flags And FileFlags.AsDisplayed) <> 0, all = (flags And FileFlags.IncludeFixedCells) <> 0
            Dim r0 = If(all, 0, FR), c0 = If(all, 0, FC)
            Dim field = Function(t As String) If(t.IndexOfAny({","c, """"c, ControlChars.Cr, ControlChars.Lf}) < 0, t, """" & t.Replace("""", """""") & """")
            File.WriteAllLines(fileName, Enumerable.Range(r0, RowCount - r0).Select(
                Function(r) String.Join(",", Enumerable.Range(c0, ColCount - c0).Select(Function(c) field(CellText(r, c, asShown))))), Encoding.UTF8)
        End Sub

        ' The non-empty cells, fixed ones included, as <Grid><Row index><Cell col name>text</Cell>...
        Public Sub WriteXml(fileName As String)
            Dim x = <Grid rows=<%= RowCount %> cols=<%= ColCount %> fixedRows=<%= FR %> fixedCols=<%= FC %>>
                        <%= From r In Enumerable.Range(0, RowCount) Select
                            <Row index=<%= r %>>
                                <%= From c In Enumerable.Range(0, ColCount) Where _cells(r)(c) IsNot Nothing Select
                                    <Cell col=<%= c %> name=<%= If(ColList(c).Name = "", Nothing, ColList(c).Name) %>><%= CellText(r, c, False) %></Cell> %>
                            </Row> %>
                    </Grid>
            x.Save(fileName)
        End Sub
#End Region

#Region "Printing"
        ' Prints the title and the cells as a table, the fixed rows again on each page. FitToPage
        ' shrinks the table to one page, FitToPageWidth to the page width (rows then go on over pages);
        ' without either, what is wider than the page is cut off. Printing errors (no printer) propagate.
        Public Sub PrintGrid(title As String, flags As PrintGridFlags)
            Using doc As New PrintDocument()
                doc.DocumentName = title
                Dim nextRow = FR
                AddHandler doc.BeginPrint, Sub() nextRow = FR
                AddHandler doc.PrintPage, Sub(s As Object, e As PrintPageEventArgs) nextRow = PrintPage(e, title, flags, nextRow)
                If (flags And PrintGridFlags.ShowPrintDialog) <> 0 Then
                    Using dlg As New PrintDialog With {.Document = doc, .UseEXDialog = True}
                        If dlg.ShowDialog(FindForm()) <> System.Windows.Forms.DialogResult.OK Then Return
                    End Using
                End If
                If (flags And PrintGridFlags.ShowPreviewDialog) = 0 Then doc.Print() : Return
                Using pv As New PrintPreviewDialog With {.Document = doc}
                    pv.ShowDialog(FindForm())
                End Using
            End Using
        End Sub

        ' Prints the rows from first on and returns the first row of the next page.
        Private Function PrintPage(e As PrintPageEventArgs, title As String, flags As PrintGridFlags, first As Integer) As Integer
            Dim g = e.Graphics, m = e.MarginBounds, h = Rows.DefaultSize, top As Single = m.Top
            Using tf As New Font(Font.FontFamily, Font.SizeInPoints * 1.4F, FontStyle.Bold)
                g.DrawString(title, tf, Brushes.Black, m.Left, top)
                top += tf.GetHeight(g) + 8
            End Using
            Dim w = ColWidths(0), tw = Math.Max(1, w.Sum()), areaH = Math.Max(1.0F, m.Bottom - top), sc = 1.0F
            If (flags And (PrintGridFlags.FitToPage Or PrintGridFlags.FitToPageWidth)) <> 0 Then sc = Math.Min(1.0F, CSng(m.Width / tw))
            If (flags And PrintGridFlags.FitToPage) <> 0 Then sc = Math.Min(sc, CSng(areaH / Math.Max(1, RowCount * h)))
            Dim last = Math.Min(RowCount - 1, first + Math.Max(1, CInt(Math.Floor((areaH / sc - FR * h) / h))) - 1)
            Dim onPage = Enumerable.Range(0, FR).Concat(Enumerable.Range(first, Math.Max(0, last - first + 1))).ToList()
            Dim state = g.Save()
            g.TranslateTransform(m.Left, top) : g.ScaleTransform(sc, sc)
            For i = 0 To onPage.Count - 1
                Dim x = 0
                For c = 0 To ColCount - 1
                    DrawCell(g, New Rectangle(x, i * h, w(c), h), onPage(i), c, False, True)
                    x += w(c)
                Next
            Next
            g.DrawRectangle(Pens.Gray, 0, 0, tw - 1, onPage.Count * h - 1)
            g.Restore(state)
            e.HasMorePages = last < RowCount - 1
            Return last + 1
        End Function
#End Region
    End Class
End Namespace
