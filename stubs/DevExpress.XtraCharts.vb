' Stand-in for the DevExpress chart library (namespace DevExpress.XtraCharts), written from the
' program's own calls. It keeps what the code gives it (series, points, labels, views, palettes,
' titles, diagram and axis settings) so that it can be read back, and draws plain full-stacked
' bars: one bar per argument, split by the series' values. ExportToImage writes a real image
' file of that drawing. Moving the mouse over a bar raises ObjectHotTracked with the point.
Imports System.ComponentModel
Imports System.Drawing.Imaging

Namespace DevExpress.XtraCharts

    Public Enum FillMode
        Empty
        Solid
        Gradient
        Hatch
    End Enum

    Public Enum RectangleGradientMode
        TopToBottom
        BottomToTop
        LeftToRight
        RightToLeft
        TopLeftToBottomRight
        BottomRightToTopLeft
        TopRightToBottomLeft
        BottomLeftToTopRight
        FromCenterHorizontal
        ToCenterHorizontal
        FromCenterVertical
        ToCenterVertical
    End Enum

    Public Enum AxisAlignment
        Near
        Far
        Zero
    End Enum

    Public Enum LegendAlignmentVertical
        TopOutside
        Top
        Center
        Bottom
        BottomOutside
    End Enum

    Public Enum PaletteScaleMode
        Repeat
        Extrapolate
    End Enum

    Public Enum ChartTitleDockStyle
        Top
        Bottom
        Left
        Right
    End Enum

    Public Enum NumericFormat
        General
        Scientific
        FixedPoint
        Currency
        Percent
        Number
    End Enum

    Public Enum PointView
        Argument
        Values
        ArgumentAndValues
        SeriesName
        Undefined
    End Enum

    ''' <summary>Base of the chart's parts: the designer code calls BeginInit/EndInit on them.</summary>
    Public MustInherit Class ChartElement
        Implements ISupportInitialize

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ' ---- plain option holders -------------------------------------------------------------

    Public Class FillOptionsBase
        Inherits ChartElement
    End Class

    Public Class RectangleGradientFillOptions
        Inherits FillOptionsBase
        Public Property GradientMode As RectangleGradientMode = RectangleGradientMode.TopToBottom
        Public Property Color2 As Color = Color.Empty
    End Class

    Public Class FillStyle
        Public Property FillMode As FillMode = FillMode.Empty
        Public Property Options As FillOptionsBase
    End Class

    Public Class BorderOptions
        Public Property Visible As Boolean = True
        Public Property Color As Color = Color.Empty
    End Class

    Public Class Shadow
        Public Property Visible As Boolean
        Public Property Size As Integer = 2
        Public Property Color As Color = Color.Empty
    End Class

    Public Class BackgroundImage
        Public Property Image As Image
    End Class

    Public Class NumericOptions
        Public Property Format As NumericFormat = NumericFormat.General
        Public Property Precision As Integer = 2
    End Class

    Public Class PercentOptions
        Public Property ValueAsPercent As Boolean = True
    End Class

    ' ---- titles and legend ----------------------------------------------------------------

    Public Class ChartTitle
        Inherits ChartElement
        Public Property Text As String = ""
        Public Property Dock As ChartTitleDockStyle = ChartTitleDockStyle.Top
        Public Property Font As Font
        Public Property TextColor As Color = Color.Empty
        Public Property Visible As Boolean = True
    End Class

    Public Class ChartTitleCollection
        Inherits List(Of ChartTitle)
    End Class

    Public Class Legend
        Public Property Visible As Boolean = True
        Public Property AlignmentVertical As LegendAlignmentVertical = LegendAlignmentVertical.Top
        Public Property MarkerSize As Size
        Public Property SpacingVertical As Integer
        Public Property SpacingHorizontal As Integer
        Public Property BackColor As Color = Color.Empty
        Public ReadOnly Property FillStyle As New FillStyle
        Public ReadOnly Property Border As New BorderOptions
        Public ReadOnly Property Shadow As New Shadow
    End Class

    ' ---- palettes -------------------------------------------------------------------------

    Public Class PaletteEntry
        Public Property Color As Color
        Public Property Color2 As Color

        Public Sub New(ByVal color As Color, ByVal color2 As Color)
            Me.Color = color
            Me.Color2 = color2
        End Sub
    End Class

    Public Class Palette
        Public ReadOnly Property Name As String
        Public ReadOnly Property ScaleMode As PaletteScaleMode
        Public ReadOnly Property Entries As New List(Of PaletteEntry)

        Public Sub New(ByVal name As String, ByVal scaleMode As PaletteScaleMode, ByVal entries As PaletteEntry())
            Me.Name = name
            Me.ScaleMode = scaleMode
            If entries IsNot Nothing Then Me.Entries.AddRange(entries)
        End Sub
    End Class

    Public Class PaletteRepository
        Inherits Dictionary(Of String, Palette)
    End Class

    ' ---- diagram and axes -----------------------------------------------------------------

    Public Class ConstantLine
        Inherits ChartElement
        Public Property Name As String = ""
        Public Property Visible As Boolean = True
        Public Property AxisValueSerializable As String = ""
    End Class

    Public Class ConstantLineCollection
        Inherits List(Of ConstantLine)
    End Class

    Public Class AxisTitle
        Public Property Text As String = ""
        Public Property Alignment As StringAlignment = StringAlignment.Center
    End Class

    Public Class Tickmarks
        Public Property MinorVisible As Boolean = True
        Public Property Length As Integer = 5
    End Class

    Public Class GridLines
        Public Property Visible As Boolean
    End Class

    Public Class ScrollingRange
        Public Property SideMarginsEnabled As Boolean = True
    End Class

    Public Class AxisRange
        Public Property Auto As Boolean = True
        Public Property AlwaysShowZeroLevel As Boolean = True
        Public Property SideMarginsEnabled As Boolean = True
        Public Property MinValueSerializable As String = ""
        Public Property MaxValueSerializable As String = ""
        Public ReadOnly Property ScrollingRange As New ScrollingRange
    End Class

    Public Class Axis
        Public Property Visible As Boolean = True
        Public Property Alignment As AxisAlignment = AxisAlignment.Near
        Public Property Reverse As Boolean
        Public Property Interlaced As Boolean
        Public Property GridSpacing As Double = 1
        Public Property GridSpacingAuto As Boolean = True
        Public Property VisibleInPanesSerializable As String = ""
        Public ReadOnly Property Title As New AxisTitle
        Public ReadOnly Property Tickmarks As New Tickmarks
        Public ReadOnly Property GridLines As New GridLines
        Public ReadOnly Property Range As New AxisRange
        Public ReadOnly Property NumericOptions As New NumericOptions
        Public ReadOnly Property InterlacedFillStyle As New FillStyle
        Public ReadOnly Property ConstantLines As New ConstantLineCollection
    End Class

    Public Class XYDiagramPaneBase
        Public Property BackColor As Color = Color.Empty
        Public ReadOnly Property Shadow As New Shadow
        Public ReadOnly Property BackImage As New BackgroundImage
    End Class

    Public Class XYDiagramDefaultPane
        Inherits XYDiagramPaneBase
    End Class

    Public MustInherit Class Diagram
        Inherits ChartElement
    End Class

    Public Class XYDiagram
        Inherits Diagram
        Public Property Rotated As Boolean
        Public Property BackColor As Color = Color.Empty
        Public ReadOnly Property Shadow As New Shadow
        Public ReadOnly Property AxisX As New Axis
        Public ReadOnly Property AxisY As New Axis
        Public ReadOnly Property DefaultPane As New XYDiagramDefaultPane
    End Class

    ' ---- series, points, views, labels, point options -------------------------------------

    Public Class SeriesPoint
        Public Property Argument As String
        Public Property Values As Double()

        Public Sub New(ByVal argument As Object, ByVal ParamArray values As Double())
            Me.Argument = CStr(argument)
            Me.Values = If(values, New Double() {})
        End Sub

        Public Sub New(ByVal argument As Object, ByVal values As Object())
            Me.Argument = CStr(argument)
            Dim v As New List(Of Double)
            If values IsNot Nothing Then
                For Each o As Object In values
                    v.Add(CDbl(o))
                Next
            End If
            Me.Values = v.ToArray()
        End Sub

        ''' <summary>The first value, or 0 when the point has none.</summary>
        Friend ReadOnly Property Value As Double
            Get
                If Values.Length = 0 Then Return 0
                Return Values(0)
            End Get
        End Property
    End Class

    Public Class SeriesPointCollection
        Inherits List(Of SeriesPoint)
    End Class

    Public Class SeriesViewBase
        Inherits ChartElement
        Public Property Color As Color = Color.Empty
        Public ReadOnly Property FillStyle As New FillStyle
        Public ReadOnly Property Border As New BorderOptions
        Public ReadOnly Property Shadow As New Shadow
    End Class

    Public Class BarSeriesView
        Inherits SeriesViewBase
        Public Property BarWidth As Double = 0.6
    End Class

    Public Class FullStackedBarSeriesView
        Inherits BarSeriesView
    End Class

    Public Class MarkerOptions
        Public Property Size As Integer = 8
    End Class

    Public Class PointSeriesView
        Inherits SeriesViewBase
        Public ReadOnly Property PointMarkerOptions As New MarkerOptions
    End Class

    Public Class SeriesLabelBase
        Inherits ChartElement
        Public Property Text As String = ""
        Public Property Visible As Boolean = True
        Public Property Font As Font
        Public Property HiddenSerializableString As String = ""
        Public Property OverlappingOptionsTypeName As String = ""
        Public ReadOnly Property Border As New BorderOptions
        Public ReadOnly Property FillStyle As New FillStyle
    End Class

    Public Class FullStackedBarSeriesLabel
        Inherits SeriesLabelBase
    End Class

    Public Class PointSeriesLabel
        Inherits SeriesLabelBase
        Public Property Angle As Integer
        Public Property LineVisible As Boolean = True
    End Class

    Public Class PointOptions
        Inherits ChartElement
        Public Property HiddenSerializableString As String = ""
        Public Property PointView As PointView = PointView.Values
        Public ReadOnly Property ValueNumericOptions As New NumericOptions
    End Class

    Public Class FullStackedBarPointOptions
        Inherits PointOptions
        Public ReadOnly Property PercentOptions As New PercentOptions
    End Class

    Public Class Series
        Inherits ChartElement

        Public Property Name As String = ""
        Public Property View As SeriesViewBase = New FullStackedBarSeriesView
        Public Property Label As SeriesLabelBase = New FullStackedBarSeriesLabel
        Public Property PointOptions As PointOptions = New PointOptions
        Public Property LegendPointOptions As PointOptions = New PointOptions
        Public Property SynchronizePointOptions As Boolean = True
        Public Property PointOptionsTypeName As String = ""
        Public Property DataSource As Object
        Public Property ArgumentDataMember As String = ""
        Public Property ValueDataMembersSerializable As String = ""

        Private ReadOnly m_Points As New SeriesPointCollection

        Public Sub New()
        End Sub

        ''' <summary>
        ''' The series' points. A series bound to a data source (DataSource, ArgumentDataMember,
        ''' ValueDataMembersSerializable) reads one point per row of that source each time.
        ''' </summary>
        Public ReadOnly Property Points As SeriesPointCollection
            Get
                If DataSource IsNot Nothing AndAlso ArgumentDataMember <> "" AndAlso ValueDataMembersSerializable <> "" Then
                    m_Points.Clear()
                    For Each row As Object In DevExpress.XtraReports.UI.DataRows.Read(DataSource, "")
                        Dim arg As Object = DevExpress.XtraReports.UI.DataRows.Field(row, ArgumentDataMember)
                        Dim val As Object = DevExpress.XtraReports.UI.DataRows.Field(row, ValueDataMembersSerializable)
                        Dim d As Double = 0
                        If val IsNot Nothing AndAlso Not IsDBNull(val) Then d = CDbl(val)
                        m_Points.Add(New SeriesPoint(If(arg Is Nothing OrElse IsDBNull(arg), "", CStr(arg)), d))
                    Next
                End If
                Return m_Points
            End Get
        End Property
    End Class

    Public Class SeriesCollection
        Inherits List(Of Series)
    End Class

    ' ---- hot tracking ---------------------------------------------------------------------

    Public Class ChartHitInfo
        Public ReadOnly Property Series As Series
        Public ReadOnly Property SeriesPoint As SeriesPoint

        Public Sub New(ByVal series As Series, ByVal point As SeriesPoint)
            Me.Series = series
            Me.SeriesPoint = point
        End Sub
    End Class

    Public Class HotTrackEventArgs
        Inherits EventArgs
        Public ReadOnly Property HitInfo As ChartHitInfo
        Public ReadOnly Property [Object] As Object
        ''' <summary>
        ''' Nothing in this stub reads Cancel. In DevExpress, setting it in an ObjectHotTracked
        ''' handler stops that object from being hot-tracked.
        ''' </summary>
        Public Property Cancel As Boolean

        Public Sub New(ByVal hitInfo As ChartHitInfo)
            Me.HitInfo = hitInfo
            Me.Object = If(hitInfo.SeriesPoint IsNot Nothing, CObj(hitInfo.SeriesPoint), hitInfo.Series)
        End Sub
    End Class

    Public Delegate Sub HotTrackEventHandler(ByVal sender As Object, ByVal e As HotTrackEventArgs)

    ' ---- the chart ------------------------------------------------------------------------

    ''' <summary>What a chart holds; shared by ChartControl and the report's XRChart.</summary>
    Public Class ChartModel
        Public Property Diagram As Diagram = New XYDiagram
        ''' <summary>
        ''' Draw never reads this chart-level DataSource or the SeriesTemplate. Here only a series
        ''' with its own DataSource gets points from data. In DevExpress, a series without its own
        ''' source takes the chart's, and the template can generate series from that source.
        ''' </summary>
        Public Property DataSource As Object
        Public Property DataAdapter As Object
        Public Property PaletteName As String = ""
        Public ReadOnly Property PaletteRepository As New PaletteRepository
        Public ReadOnly Property Series As New SeriesCollection
        Public ReadOnly Property SeriesTemplate As New Series
        Public ReadOnly Property Titles As New ChartTitleCollection
        Public ReadOnly Property Legend As New Legend
        Public ReadOnly Property FillStyle As New FillStyle
        Public ReadOnly Property BorderOptions As New BorderOptions

        ''' <summary>The bars last drawn, for hot tracking.</summary>
        Friend ReadOnly Bars As New List(Of KeyValuePair(Of RectangleF, ChartHitInfo))

        Private Shared ReadOnly DefaultColors As Color() = {Color.SeaGreen, Color.IndianRed, Color.Silver, Color.SteelBlue, Color.Goldenrod, Color.MediumPurple}

        Private Function SeriesColor(ByVal index As Integer) As Color
            Dim s As Series = Series(index)
            If s.View IsNot Nothing AndAlso Not s.View.Color.IsEmpty Then Return s.View.Color
            If PaletteName <> "" AndAlso PaletteRepository.ContainsKey(PaletteName) Then
                Dim p As Palette = PaletteRepository(PaletteName)
                If p.Entries.Count > 0 Then Return p.Entries(index Mod p.Entries.Count).Color
            End If
            Return DefaultColors(index Mod DefaultColors.Length)
        End Function

        ''' <summary>
        ''' Draws one full-stacked bar per argument (in the order the arguments first appear),
        ''' split by each series' value for that argument, with the titles as plain text.
        ''' </summary>
        Public Sub Draw(ByVal g As Graphics, ByVal bounds As Rectangle, ByVal font As Font)
            ' Whatever each series' View is, this stub draws every series as a full-stacked bar.
            ' It draws no legend, axes, panes, fill styles, borders or shadows, ignores the
            ' palette's scale mode, and always stacks titles at the top whatever their Dock.
            ' DevExpress draws each series by its view type and renders those elements.
            Bars.Clear()
            g.FillRectangle(Brushes.White, bounds)
            Dim area As RectangleF = bounds
            Dim lineHeight As Single = font.GetHeight(g) + 2
            For Each t As ChartTitle In Titles
                If t.Visible AndAlso t.Text <> "" Then
                    g.DrawString(t.Text, If(t.Font, font), Brushes.Black, area.X + 2, area.Y + 1)
                    area = New RectangleF(area.X, area.Y + lineHeight, area.Width, Math.Max(0, area.Height - lineHeight))
                End If
            Next

            Dim args As New List(Of String)
            Dim pointsOf As New List(Of SeriesPointCollection)
            For Each s As Series In Series
                Dim pts As SeriesPointCollection = s.Points
                pointsOf.Add(pts)
                For Each p As SeriesPoint In pts
                    If Not args.Contains(p.Argument) Then args.Add(p.Argument)
                Next
            Next
            If args.Count = 0 OrElse area.Width < 2 OrElse area.Height < 2 Then Return

            Dim rotated As Boolean = TypeOf Diagram Is XYDiagram AndAlso CType(Diagram, XYDiagram).Rotated
            Dim slot As Single = If(rotated, area.Height, area.Width) / args.Count
            For a As Integer = 0 To args.Count - 1
                Dim total As Double = 0
                For i As Integer = 0 To Series.Count - 1
                    For Each p As SeriesPoint In pointsOf(i)
                        If p.Argument = args(a) Then total += Math.Max(0, p.Value)
                    Next
                Next
                If total <= 0 Then Continue For
                Dim offset As Single = 0
                For i As Integer = 0 To Series.Count - 1
                    For Each p As SeriesPoint In pointsOf(i)
                        If p.Argument <> args(a) OrElse p.Value <= 0 Then Continue For
                        Dim share As Single = CSng(p.Value / total)
                        Dim r As RectangleF
                        If rotated Then
                            r = New RectangleF(area.X + offset * area.Width, area.Y + a * slot + slot * 0.2F, share * area.Width, slot * 0.6F)
                        Else
                            r = New RectangleF(area.X + a * slot + slot * 0.2F, area.Bottom - (offset + share) * area.Height, slot * 0.6F, share * area.Height)
                        End If
                        Using b As New SolidBrush(SeriesColor(i))
                            g.FillRectangle(b, r)
                        End Using
                        Dim lbl As SeriesLabelBase = Series(i).Label
                        If lbl IsNot Nothing AndAlso lbl.Visible AndAlso lbl.Text <> "" AndAlso lbl.Text <> "<empty>" Then
                            g.DrawString(lbl.Text, If(lbl.Font, font), Brushes.Black, r.X + 2, r.Y + 1)
                        End If
                        Bars.Add(New KeyValuePair(Of RectangleF, ChartHitInfo)(r, New ChartHitInfo(Series(i), p)))
                        offset += share
                    Next
                Next
            Next
        End Sub

        ''' <summary>One line per series: its name, then each point as argument=values.</summary>
        Public Function Describe() As String
            Dim sb As New System.Text.StringBuilder
            For Each t As ChartTitle In Titles
                If t.Visible AndAlso t.Text <> "" Then sb.AppendLine("[" & t.Text & "]")
            Next
            For Each s As Series In Series
                Dim parts As New List(Of String)
                For Each p As SeriesPoint In s.Points
                    parts.Add(p.Argument & "=" & String.Join("/", Array.ConvertAll(p.Values, Function(v) v.ToString())))
                Next
                sb.AppendLine(s.Name & ": " & String.Join(", ", parts.ToArray()))
            Next
            Return sb.ToString().TrimEnd()
        End Function
    End Class

    Public Class ChartControl
        Inherits Control
        Implements ISupportInitialize

        Friend ReadOnly Model As New ChartModel

        Public Event ObjectHotTracked As HotTrackEventHandler

        Public Sub New()
            SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.UserPaint Or ControlStyles.ResizeRedraw, True)
            BackColor = Color.White
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            Invalidate()
        End Sub

        Public Property Diagram As Diagram
            Get
                Return Model.Diagram
            End Get
            Set(ByVal value As Diagram)
                Model.Diagram = value
            End Set
        End Property

        Public Property DataSource As Object
            Get
                Return Model.DataSource
            End Get
            Set(ByVal value As Object)
                Model.DataSource = value
            End Set
        End Property

        Public Property DataAdapter As Object
            Get
                Return Model.DataAdapter
            End Get
            Set(ByVal value As Object)
                Model.DataAdapter = value
            End Set
        End Property

        Public Property PaletteName As String
            Get
                Return Model.PaletteName
            End Get
            Set(ByVal value As String)
                Model.PaletteName = value
            End Set
        End Property

        Public ReadOnly Property PaletteRepository As PaletteRepository
            Get
                Return Model.PaletteRepository
            End Get
        End Property

        Public ReadOnly Property Series As SeriesCollection
            Get
                Return Model.Series
            End Get
        End Property

        ''' <summary>The designer code sets the whole series list at once.</summary>
        Public Property SeriesSerializable As Series()
            Get
                Return Model.Series.ToArray()
            End Get
            Set(ByVal value As Series())
                Model.Series.Clear()
                If value IsNot Nothing Then Model.Series.AddRange(value)
            End Set
        End Property

        Public ReadOnly Property SeriesTemplate As Series
            Get
                Return Model.SeriesTemplate
            End Get
        End Property

        Public ReadOnly Property Titles As ChartTitleCollection
            Get
                Return Model.Titles
            End Get
        End Property

        Public ReadOnly Property Legend As Legend
            Get
                Return Model.Legend
            End Get
        End Property

        Public ReadOnly Property FillStyle As FillStyle
            Get
                Return Model.FillStyle
            End Get
        End Property

        Public ReadOnly Property BorderOptions As BorderOptions
            Get
                Return Model.BorderOptions
            End Get
        End Property

        ''' <summary>Draws the chart at its current size and saves it in the given format.</summary>
        Public Sub ExportToImage(ByVal filePath As String, ByVal format As ImageFormat)
            Dim w As Integer = Math.Max(1, Width)
            Dim h As Integer = Math.Max(1, Height)
            Using bmp As New Bitmap(w, h)
                Using g As Graphics = Graphics.FromImage(bmp)
                    Model.Draw(g, New Rectangle(0, 0, w, h), Font)
                End Using
                ' Through a FileStream, so MONO_IOMAP maps the code's backslash paths as it does for
                ' other file I/O (GDI+ would write a file whose name holds the backslashes).
                Using fs As New IO.FileStream(filePath, IO.FileMode.Create)
                    bmp.Save(fs, format)
                End Using
            End Using
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            Model.Draw(e.Graphics, ClientRectangle, Font)
        End Sub

        Protected Overrides Sub OnMouseMove(ByVal e As MouseEventArgs)
            MyBase.OnMouseMove(e)
            Dim hit As New ChartHitInfo(Nothing, Nothing)
            For Each bar As KeyValuePair(Of RectangleF, ChartHitInfo) In Model.Bars
                If bar.Key.Contains(e.X, e.Y) Then hit = bar.Value
            Next
            RaiseEvent ObjectHotTracked(Me, New HotTrackEventArgs(hit))
        End Sub

        Public Overrides Function ToString() As String
            Return Model.Describe()
        End Function
    End Class

End Namespace
