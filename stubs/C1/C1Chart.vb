' Stand-in for the ComponentOne C1Chart control (C1.Win.C1Chart), written only from its callers
' in src/ so BelbeVan builds and its tests run on Mono. It keeps the members those callers use and
' draws a plain XY line chart; it is not the real control.
Imports System.ComponentModel
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports System.Drawing.Printing
Imports System.Linq

Namespace Global.C1.Win.C1Chart

    Public Enum PrintScaleEnum
        Fit
        ScaleToFit
        PageBestFit
    End Enum

    <Flags>
    Public Enum PropertyPageFlags
        Chart = 1
        General = 2
        Series = 4
        Axes = 8
        XAxis = 16
        YAxis = 32
        ZAxis = 64
        Title = 128
        SubTitle = 256
        Footer = 512
        Legend = 1024
        DataCursor = 2048
    End Enum

    Public Enum SymbolShapeEnum
        Dot
        Diamond
    End Enum

    Public Class C1Chart
        Inherits Control
        Implements ISupportInitialize

        ''' <summary>An X or Y equal to this means "no value"; such points are not drawn.</summary>
        Private Const NoValue As Double = -99999

        Public Sub New()
            SetStyle(ControlStyles.SupportsTransparentBackColor Or ControlStyles.ResizeRedraw Or
                     ControlStyles.OptimizedDoubleBuffer Or ControlStyles.AllPaintingInWmPaint Or
                     ControlStyles.UserPaint, True)
            ChartArea = New ChartArea(Me)
            ' This stub holds a single chart group, so ChartGroups(1) throws here. The real
            ' C1Chart always has two chart groups, Group0 and Group1.
            ChartGroups = Array.AsReadOnly({New ChartGroup(Me)})
        End Sub

#Region "Properties"
        Public ReadOnly Property ChartArea As ChartArea

        Public ReadOnly Property ChartGroups As IList(Of ChartGroup)

        ''' <summary>
        ''' Enabled and the other interaction settings are only stored here, because this stub
        ''' handles no mouse input. In C1Chart, enabled interaction lets the user zoom, scale,
        ''' translate or rotate the chart with the mouse.
        ''' </summary>
        Public ReadOnly Property Interaction As New ChartInteraction

        ''' <summary>The designer's saved layout; kept but not read.</summary>
        Public Property PropBag As String = ""
#End Region

#Region "ISupportInitialize"
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            Invalidate()
        End Sub
#End Region

#Region "Output"
        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            DrawChart(e.Graphics, ClientRectangle)
        End Sub

        Public Sub SaveImage(fileName As String, format As ImageFormat, size As Size)
            Using stream = IO.File.Create(fileName)
                SaveImage(stream, format, size)
            End Using
        End Sub

        Public Sub SaveImage(stream As IO.Stream, format As ImageFormat, size As Size)
            ' libgdiplus cannot encode metafiles, so WMF (or EMF) is written as PNG.
            If format.Equals(ImageFormat.Wmf) OrElse format.Equals(ImageFormat.Emf) Then format = ImageFormat.Png
            Using bmp As New Bitmap(Math.Max(1, size.Width), Math.Max(1, size.Height)), g = Graphics.FromImage(bmp)
                ' Only PNG keeps transparency; the other formats get a white base.
                If Not format.Equals(ImageFormat.Png) Then g.Clear(Color.White)
                DrawChart(g, New Rectangle(0, 0, bmp.Width, bmp.Height))
                bmp.Save(stream, format)
            End Using
        End Sub

        Public Sub PrintChart(scale As PrintScaleEnum)
            PrintChart(scale, New Rectangle(0, 0, Width, Height))
        End Sub

        ''' <summary>
        ''' Fit and ScaleToFit stretch the chart over the page's margin bounds; PageBestFit keeps the
        ''' aspect ratio of bounds (or of the chart when bounds is empty). Print errors propagate.
        ''' </summary>
        Public Sub PrintChart(scale As PrintScaleEnum, bounds As Rectangle)
            Using doc As New PrintDocument, dlg As New PrintDialog
                dlg.Document = doc
                If dlg.ShowDialog() <> DialogResult.OK Then Return
                ' No "Printing..." status box: when printing fails, Mono leaves that form open (hidden).
                doc.PrintController = New StandardPrintController
                AddHandler doc.PrintPage,
                    Sub(sender As Object, e As PrintPageEventArgs)
                        Dim r = e.MarginBounds
                        If scale = PrintScaleEnum.PageBestFit Then
                            Dim w = If(bounds.Width > 0, bounds.Width, Math.Max(1, Width))
                            Dim h = If(bounds.Height > 0, bounds.Height, Math.Max(1, Height))
                            Dim k = Math.Min(r.Width / w, r.Height / h)
                            r = New Rectangle(r.Left + CInt((r.Width - w * k) / 2), r.Top, CInt(w * k), CInt(h * k))
                        End If
                        DrawChart(e.Graphics, r)
                    End Sub
                doc.Print()
            End Using
        End Sub
#End Region

#Region "Property pages"
        ''' <summary>
        ''' A modal dialog with a property grid for each part named in flags: Chart/General, Series/Legend
        ''' (a page per series), Axes/XAxis, Axes/YAxis; the other flags have nothing to edit. Edits apply
        ''' at once.
        ''' </summary>
        Public Sub ShowProperties(flags As PropertyPageFlags)
            Using dlg As New Form With {.Text = "Chart Properties", .ClientSize = New Size(420, 460), .MinimizeBox = False,
                                        .MaximizeBox = False, .ShowInTaskbar = False, .StartPosition = FormStartPosition.CenterParent},
                  tabs As New TabControl With {.Bounds = New Rectangle(6, 6, 408, 410), .Anchor = AnchorStyles.Top Or
                                               AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right},
                  ok As New Button With {.Text = "OK", .DialogResult = DialogResult.OK, .Bounds = New Rectangle(334, 426, 80, 26),
                                         .Anchor = AnchorStyles.Bottom Or AnchorStyles.Right}
                If (flags And (PropertyPageFlags.Chart Or PropertyPageFlags.General)) <> 0 Then AddPage(tabs, "Chart", ChartArea)
                If (flags And (PropertyPageFlags.Series Or PropertyPageFlags.Legend)) <> 0 Then
                    Dim list = ChartGroups(0).ChartData.SeriesList
                    For i = 0 To list.Count - 1
                        AddPage(tabs, SeriesName(list(i), i), list(i))
                    Next
                End If
                If (flags And (PropertyPageFlags.Axes Or PropertyPageFlags.XAxis)) <> 0 Then AddPage(tabs, "X Axis", ChartArea.AxisX)
                If (flags And (PropertyPageFlags.Axes Or PropertyPageFlags.YAxis)) <> 0 Then AddPage(tabs, "Y Axis", ChartArea.AxisY)
                If tabs.TabPages.Count = 0 Then Return

                dlg.Controls.Add(tabs)
                dlg.Controls.Add(ok)
                dlg.AcceptButton = ok
                dlg.CancelButton = ok
                Dim owner = FindForm()
                If owner Is Nothing Then dlg.ShowDialog() Else dlg.ShowDialog(owner)
            End Using
            Invalidate()
        End Sub

        Private Sub AddPage(tabs As TabControl, title As String, target As Object)
            Dim grid As New PropertyGrid With {.Dock = DockStyle.Fill, .SelectedObject = target, .ToolbarVisible = False}
            grid.ExpandAllGridItems()
            AddHandler grid.PropertyValueChanged, Sub() Invalidate()
            Dim page As New TabPage(title)
            page.Controls.Add(grid)
            tabs.TabPages.Add(page)
        End Sub

        Private Shared Function SeriesName(s As ChartDataSeries, index As Integer) As String
            Return If(String.IsNullOrEmpty(s.Label), "Series " & (index + 1), s.Label)
        End Function
#End Region

#Region "Drawing"
        ''' <summary>
        ''' Draws the whole chart into bounds on g. Text, lines and symbols grow with the ratio of
        ''' bounds to the control's size, so a saved or printed chart looks like the screen.
        ''' </summary>
        Private Sub DrawChart(g As Graphics, bounds As Rectangle)
            If bounds.Width < 8 OrElse bounds.Height < 8 Then Return
            Dim f As Single = 1
            If Width > 0 AndAlso Height > 0 Then f = CSng(Math.Max(0.5, Math.Min(4, Math.Min(bounds.Width / Width, bounds.Height / Height))))
            Dim list = ChartGroups(0).ChartData.SeriesList
            Dim ax = ChartArea.AxisX, ay = ChartArea.AxisY
            Dim margin = 6 * f, tick = 4 * f, sample = 24 * f
            g.SmoothingMode = SmoothingMode.AntiAlias
            Fill(g, BackColor, bounds)
            Fill(g, ChartArea.Style.BackColor, bounds)

            Using fnt As New Font(Font.FontFamily, Font.Size * f, Font.Style), ink As New SolidBrush(ForeColor),
                  pen As New Pen(ForeColor, Math.Max(1, f)), fmt As New StringFormat
                Dim th = fnt.GetHeight(g)

                ' The legend lists the series that have a label or points.
                Dim entries As New List(Of Integer)
                Dim legendW As Single = 0
                For i = 0 To list.Count - 1
                    If list(i).Label <> "" OrElse list(i).X.Length > 0 Then entries.Add(i)
                Next
                Dim showLegend = entries.Count > 1 OrElse entries.Exists(Function(i) list(i).Label <> "")
                If showLegend Then
                    For Each i In entries
                        legendW = Math.Max(legendW, g.MeasureString(SeriesName(list(i), i), fnt).Width)
                    Next
                    legendW += sample + 3 * margin
                End If

                ' The valid points in axis units, series after series; ends(n) is where series n stops.
                Dim xs As New List(Of Double), ys As New List(Of Double), ends As New List(Of Integer)
                For n = 0 To list.Count - 1
                    Dim s = list(n)
                    For i = 0 To Math.Min(s.X.Length, s.Y.Length) - 1
                        If IsValid(ax, s.X(i)) AndAlso IsValid(ay, s.Y(i)) Then xs.Add(Scaled(ax, s.X(i))) : ys.Add(Scaled(ay, s.Y(i)))
                    Next
                    ends.Add(xs.Count)
                Next

                ' The plot height comes first, so the Y labels can be measured before the width.
                Dim top = bounds.Top + margin + th / 2
                Dim bottom = bounds.Bottom - margin - tick - th - If(ax.Text <> "", th + margin / 2, 0)
                Dim yLo, yHi, yStep, xLo, xHi, xStep As Double
                GetRange(ay, ys, bottom - top, 40 * f, yLo, yHi, yStep)
                Dim yTicks = TickValues(yLo, yHi, yStep)
                Dim labelW As Single = 0
                For Each v In yTicks
                    labelW = Math.Max(labelW, g.MeasureString(TickLabel(ay, v, yStep), fnt).Width)
                Next
                Dim left = bounds.Left + margin + labelW + tick + If(ay.Text <> "", th + margin / 2, 0)
                Dim plot As New RectangleF(left, top, bounds.Right - margin - th - legendW - left, bottom - top)
                If plot.Width < 10 OrElse plot.Height < 10 Then Return
                GetRange(ax, xs, plot.Width, 70 * f, xLo, xHi, xStep)
                Dim px = Function(v As Double) CSng(plot.Left + (v - xLo) / (xHi - xLo) * plot.Width)
                Dim py = Function(v As Double) CSng(plot.Bottom - (v - yLo) / (yHi - yLo) * plot.Height)
                Fill(g, ChartArea.PlotArea.BackColor, plot)
                g.DrawRectangle(pen, plot.X, plot.Y, plot.Width, plot.Height)

                ' Ticks, tick labels and axis titles.
                fmt.Alignment = StringAlignment.Far
                fmt.LineAlignment = StringAlignment.Center
                For Each v In yTicks
                    g.DrawLine(pen, plot.Left - tick, py(v), plot.Left, py(v))
                    g.DrawString(TickLabel(ay, v, yStep), fnt, ink, plot.Left - tick - 1, py(v), fmt)
                Next
                fmt.Alignment = StringAlignment.Center
                fmt.LineAlignment = StringAlignment.Near
                For Each v In TickValues(xLo, xHi, xStep)
                    g.DrawLine(pen, px(v), plot.Bottom, px(v), plot.Bottom + tick)
                    g.DrawString(TickLabel(ax, v, xStep), fnt, ink, px(v), plot.Bottom + tick, fmt)
                Next
                g.DrawString(ax.Text, fnt, ink, plot.Left + plot.Width / 2, plot.Bottom + tick + th + margin / 2, fmt)
                Dim state = g.Save()
                g.TranslateTransform(bounds.Left + margin, plot.Top + plot.Height / 2)
                g.RotateTransform(-90)
                g.DrawString(ay.Text, fnt, ink, 0, 0, fmt)
                g.Restore(state)

                ' Each series is a line through its valid points, with a symbol on each, clipped to the plot.
                state = g.Save()
                g.SetClip(plot)
                For n = 0 To list.Count - 1
                    Dim pts As New List(Of PointF)
                    For k = If(n = 0, 0, ends(n - 1)) To ends(n) - 1
                        pts.Add(New PointF(px(xs(k)), py(ys(k))))
                    Next
                    DrawLine(g, list(n), pts.ToArray, f)
                Next
                g.Restore(state)

                If showLegend Then
                    Dim lx = plot.Right + th + margin, ly = plot.Top + margin / 2 + th / 2
                    g.DrawRectangle(pen, lx, plot.Top, legendW - margin, entries.Count * th + margin)
                    fmt.Alignment = StringAlignment.Near
                    fmt.LineAlignment = StringAlignment.Center
                    For Each i In entries
                        DrawLine(g, list(i), {New PointF(lx + margin / 2, ly), New PointF(lx + margin / 2 + sample, ly)}, f, True)
                        g.DrawString(SeriesName(list(i), i), fnt, ink, lx + margin + sample, ly, fmt)
                        ly += th
                    Next
                End If
            End Using
        End Sub

        Private Shared Sub Fill(g As Graphics, clr As Color, r As RectangleF)
            Using b As New SolidBrush(clr)
                g.FillRectangle(b, r)
            End Using
        End Sub

        ''' <summary>The series' line through pts, and its symbols on the points (or mid-way, for the legend).</summary>
        Private Shared Sub DrawLine(g As Graphics, s As ChartDataSeries, pts As PointF(), f As Single, Optional legend As Boolean = False)
            If pts.Length > 1 Then
                Using p As New Pen(s.LineStyle.Color, Math.Max(1, f))
                    g.DrawLines(p, pts)
                End Using
            End If
            If legend Then pts = {New PointF((pts(0).X + pts(1).X) / 2, pts(0).Y)}
            Dim h = s.SymbolStyle.Size * f / 2
            If h <= 0 Then Return
            Using b As New SolidBrush(s.SymbolStyle.Color)
                For Each pt In pts
                    If s.SymbolStyle.Shape = SymbolShapeEnum.Diamond Then
                        g.FillPolygon(b, {New PointF(pt.X, pt.Y - h), New PointF(pt.X + h, pt.Y),
                                          New PointF(pt.X, pt.Y + h), New PointF(pt.X - h, pt.Y)})
                    Else
                        g.FillEllipse(b, pt.X - h, pt.Y - h, 2 * h, 2 * h)
                    End If
                Next
            End Using
        End Sub

        ''' <summary>A value is drawn when it is finite, not -99999 and, on a log axis, positive.</summary>
        Private Shared Function IsValid(axis As Axis, v As Double) As Boolean
            Return v <> NoValue AndAlso Not Double.IsNaN(v) AndAlso Not Double.IsInfinity(v) AndAlso
                   (Not axis.IsLogarithmic OrElse v > 0)
        End Function

        ''' <summary>The value in axis units: log10 on a logarithmic axis.</summary>
        Private Shared Function Scaled(axis As Axis, v As Double) As Double
            Return If(axis.IsLogarithmic, Math.Log10(v), v)
        End Function

        ''' <summary>Axis range and tick step: from Min when set, else the data rounded out to whole steps.</summary>
        Private Shared Sub GetRange(axis As Axis, values As List(Of Double), pixels As Single, spacing As Single,
                                    ByRef lo As Double, ByRef hi As Double, ByRef stepSize As Double)
            Dim hasMin = IsValid(axis, axis.Min)
            lo = If(hasMin, Scaled(axis, axis.Min), If(values.Count > 0, values.Min(), 0))
            hi = If(values.Count > 0, values.Max(), lo + 1)
            If Not hi > lo AndAlso Not axis.IsLogarithmic Then
                Dim pad = Math.Max(1, Math.Abs(lo) / 10)
                If Not hasMin Then lo -= pad
                hi = lo + 2 * pad
            End If
            Dim count = Math.Max(2, pixels / spacing)
            If axis.IsLogarithmic Then
                If Not hasMin Then lo = Math.Floor(lo)
                hi = Math.Ceiling(hi - 0.000000001)
                stepSize = Math.Max(1, Math.Ceiling((hi - lo) / count))
            Else
                Dim raw = (hi - lo) / count
                Dim mag = Math.Pow(10, Math.Floor(Math.Log10(raw)))
                Dim frac = raw / mag
                stepSize = If(frac <= 1, 1, If(frac <= 2, 2, If(frac <= 5, 5, 10))) * mag
                If Not hasMin Then lo = Math.Floor(lo / stepSize + 0.000000001) * stepSize
                hi = Math.Ceiling(hi / stepSize - 0.000000001) * stepSize
            End If
            If Not hi > lo Then hi = lo + stepSize
        End Sub

        Private Shared Function TickValues(lo As Double, hi As Double, stepSize As Double) As List(Of Double)
            Dim values As New List(Of Double)
            Dim k = Math.Ceiling(lo / stepSize - 0.000000001)
            While k * stepSize <= hi + stepSize * 0.000000001 AndAlso values.Count < 100
                values.Add(k * stepSize)
                k += 1
            End While
            Return values
        End Function

        Private Shared Function TickLabel(axis As Axis, v As Double, stepSize As Double) As String
            If axis.IsLogarithmic Then Return Math.Pow(10, Math.Round(v)).ToString("G6")
            ' Rounding to the step and adding 0.0 turns -0 and 0.30000000000000004 into 0 and 0.3.
            Return (Math.Round(v / stepSize) * stepSize + 0.0).ToString("G10")
        End Function
#End Region
    End Class

    ''' <summary>Mouse interaction settings, kept for the designer code.</summary>
    Public Class ChartInteraction
        Public Property Enabled As Boolean
        Public Property RotateData As String = ""
        Public Property ScaleData As String = ""
        Public Property TranslationData As String = ""
        Public Property ZoomData As String = ""
    End Class

    Public Class ChartArea
        Friend Sub New(chart As C1Chart)
            AxisX = New Axis(chart)
            AxisY = New Axis(chart)
        End Sub

        Public ReadOnly Property AxisX As Axis
        Public ReadOnly Property AxisY As Axis
        Public ReadOnly Property Style As New ChartStyle With {.BackColor = Color.Transparent}
        Public ReadOnly Property PlotArea As New ChartStyle With {.BackColor = Color.White}
    End Class

    <TypeConverter(GetType(ExpandableObjectConverter))>
    Public Class ChartStyle
        Public Property BackColor As Color
    End Class

    ''' <summary>An axis; changing it redraws the chart.</summary>
    <TypeConverter(GetType(ExpandableObjectConverter))>
    Public Class Axis
        Private ReadOnly _chart As C1Chart
        Private _text As String = ""
        Private _min As Double = Double.NaN
        Private _isLogarithmic As Boolean

        Friend Sub New(chart As C1Chart)
            _chart = chart
        End Sub

        ''' <summary>The axis title.</summary>
        Public Property Text As String
            Get
                Return _text
            End Get
            Set(value As String)
                _text = If(value, "")
                _chart.Invalidate()
            End Set
        End Property

        ''' <summary>The lowest value shown; NaN (the default) fits the axis to the data.</summary>
        Public Property Min As Double
            Get
                Return _min
            End Get
            Set(value As Double)
                _min = value
                _chart.Invalidate()
            End Set
        End Property

        ''' <summary>Plots log10 of the positive values, with a tick at each decade.</summary>
        Public Property IsLogarithmic As Boolean
            Get
                Return _isLogarithmic
            End Get
            Set(value As Boolean)
                _isLogarithmic = value
                _chart.Invalidate()
            End Set
        End Property
    End Class

    Public Class ChartGroup
        Friend Sub New(chart As C1Chart)
            ChartData = New ChartData(chart)
        End Sub

        Public ReadOnly Property ChartData As ChartData
    End Class

    Public Class ChartData
        Friend Sub New(chart As C1Chart)
            SeriesList = New ChartDataSeriesCollection(chart)
        End Sub

        Public ReadOnly Property SeriesList As ChartDataSeriesCollection

        ''' <summary>The same series as SeriesList(index).</summary>
        Default Public ReadOnly Property Item(index As Integer) As ChartDataSeries
            Get
                Return SeriesList(index)
            End Get
        End Property
    End Class

    ''' <summary>The series; adding or clearing redraws the chart.</summary>
    Public Class ChartDataSeriesCollection
        Private Shared ReadOnly Palette As Color() = {Color.DarkBlue, Color.Firebrick, Color.ForestGreen,
                                                      Color.DarkOrange, Color.DarkViolet, Color.Teal}
        Private ReadOnly _chart As C1Chart
        Private ReadOnly _items As New List(Of ChartDataSeries)

        Friend Sub New(chart As C1Chart)
            _chart = chart
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return _items.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(index As Integer) As ChartDataSeries
            Get
                Return _items(index)
            End Get
        End Property

        Public Sub Clear()
            _items.Clear()
            _chart.Invalidate()
        End Sub

        ''' <summary>Appends a series, coloured by its position, and returns it.</summary>
        Public Function AddNewSeries() As ChartDataSeries
            Dim clr = Palette(_items.Count Mod Palette.Length)
            Dim s As New ChartDataSeries(_chart)
            s.LineStyle.Color = clr
            s.SymbolStyle.Color = clr
            _items.Add(s)
            _chart.Invalidate()
            Return s
        End Function
    End Class

    Public Class ChartDataSeries
        Friend Sub New(chart As C1Chart)
            X = New ChartDataArray(chart)
            Y = New ChartDataArray(chart)
        End Sub

        ''' <summary>The name shown in the legend.</summary>
        Public Property Label As String = ""
        <Browsable(False)>
        Public ReadOnly Property X As ChartDataArray
        <Browsable(False)>
        Public ReadOnly Property Y As ChartDataArray
        Public ReadOnly Property LineStyle As New LineStyle
        Public ReadOnly Property SymbolStyle As New SymbolStyle
    End Class

    ''' <summary>One coordinate (X or Y) of a series' points; adding a value redraws the chart.</summary>
    Public Class ChartDataArray
        Private ReadOnly _chart As C1Chart
        Private ReadOnly _values As New List(Of Double)

        Friend Sub New(chart As C1Chart)
            _chart = chart
        End Sub

        Public ReadOnly Property Length As Integer
            Get
                Return _values.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(index As Integer) As Double
            Get
                Return _values(index)
            End Get
        End Property

        Public Sub Add(value As Double)
            _values.Add(value)
            _chart.Invalidate()
        End Sub
    End Class

    <TypeConverter(GetType(ExpandableObjectConverter))>
    Public Class LineStyle
        Public Property Color As Color
    End Class

    <TypeConverter(GetType(ExpandableObjectConverter))>
    Public Class SymbolStyle
        Public Property Color As Color
        Public Property Shape As SymbolShapeEnum = SymbolShapeEnum.Dot
        ''' <summary>The symbol's width in pixels; 0 draws no symbols.</summary>
        Public Property Size As Integer = 5
    End Class

End Namespace
