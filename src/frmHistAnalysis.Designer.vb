<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmHistAnalysis
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Dim XYDiagram1 As DevExpress.XtraCharts.XYDiagram = New DevExpress.XtraCharts.XYDiagram
		Dim PaletteEntry1 As DevExpress.XtraCharts.PaletteEntry = New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(37, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(37, Byte), Integer)))
		Dim PaletteEntry2 As DevExpress.XtraCharts.PaletteEntry = New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(89, Byte), Integer), CType(CType(89, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(89, Byte), Integer), CType(CType(89, Byte), Integer)))
		Dim PaletteEntry3 As DevExpress.XtraCharts.PaletteEntry = New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.Silver, System.Drawing.Color.Silver)
		Dim Palette1 As DevExpress.XtraCharts.Palette = New DevExpress.XtraCharts.Palette("Cram_Palette", DevExpress.XtraCharts.PaletteScaleMode.Repeat, New DevExpress.XtraCharts.PaletteEntry() {PaletteEntry1, PaletteEntry2, PaletteEntry3})
		Dim Series1 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series
		Dim SeriesPoint1 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint(CType("Pass 1", Object), New Object() {CType(60, Object)})
		Dim FullStackedBarSeriesView1 As DevExpress.XtraCharts.FullStackedBarSeriesView = New DevExpress.XtraCharts.FullStackedBarSeriesView
		Dim RectangleGradientFillOptions1 As DevExpress.XtraCharts.RectangleGradientFillOptions = New DevExpress.XtraCharts.RectangleGradientFillOptions
		Dim FullStackedBarSeriesLabel1 As DevExpress.XtraCharts.FullStackedBarSeriesLabel = New DevExpress.XtraCharts.FullStackedBarSeriesLabel
		Dim FullStackedBarPointOptions1 As DevExpress.XtraCharts.FullStackedBarPointOptions = New DevExpress.XtraCharts.FullStackedBarPointOptions
		Dim FullStackedBarPointOptions2 As DevExpress.XtraCharts.FullStackedBarPointOptions = New DevExpress.XtraCharts.FullStackedBarPointOptions
		Dim Series2 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series
		Dim SeriesPoint2 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint(CType("Pass 1", Object), New Object() {CType(10, Object)})
		Dim FullStackedBarSeriesView2 As DevExpress.XtraCharts.FullStackedBarSeriesView = New DevExpress.XtraCharts.FullStackedBarSeriesView
		Dim RectangleGradientFillOptions2 As DevExpress.XtraCharts.RectangleGradientFillOptions = New DevExpress.XtraCharts.RectangleGradientFillOptions
		Dim FullStackedBarSeriesLabel2 As DevExpress.XtraCharts.FullStackedBarSeriesLabel = New DevExpress.XtraCharts.FullStackedBarSeriesLabel
		Dim FullStackedBarPointOptions3 As DevExpress.XtraCharts.FullStackedBarPointOptions = New DevExpress.XtraCharts.FullStackedBarPointOptions
		Dim Series3 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series
		Dim SeriesPoint3 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint(CType("Pass 1", Object), New Object() {CType(30, Object)})
		Dim FullStackedBarSeriesView3 As DevExpress.XtraCharts.FullStackedBarSeriesView = New DevExpress.XtraCharts.FullStackedBarSeriesView
		Dim RectangleGradientFillOptions3 As DevExpress.XtraCharts.RectangleGradientFillOptions = New DevExpress.XtraCharts.RectangleGradientFillOptions
		Dim FullStackedBarSeriesLabel3 As DevExpress.XtraCharts.FullStackedBarSeriesLabel = New DevExpress.XtraCharts.FullStackedBarSeriesLabel
		Dim FullStackedBarPointOptions4 As DevExpress.XtraCharts.FullStackedBarPointOptions = New DevExpress.XtraCharts.FullStackedBarPointOptions
		Dim FullStackedBarSeriesView4 As DevExpress.XtraCharts.FullStackedBarSeriesView = New DevExpress.XtraCharts.FullStackedBarSeriesView
		Dim XYDiagram2 As DevExpress.XtraCharts.XYDiagram = New DevExpress.XtraCharts.XYDiagram
		Dim PaletteEntry4 As DevExpress.XtraCharts.PaletteEntry = New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(37, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(37, Byte), Integer)))
		Dim PaletteEntry5 As DevExpress.XtraCharts.PaletteEntry = New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(89, Byte), Integer), CType(CType(89, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(89, Byte), Integer), CType(CType(89, Byte), Integer)))
		Dim PaletteEntry6 As DevExpress.XtraCharts.PaletteEntry = New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.Silver, System.Drawing.Color.Silver)
		Dim Palette2 As DevExpress.XtraCharts.Palette = New DevExpress.XtraCharts.Palette("Cram_Palette", DevExpress.XtraCharts.PaletteScaleMode.Repeat, New DevExpress.XtraCharts.PaletteEntry() {PaletteEntry4, PaletteEntry5, PaletteEntry6})
		Dim Series4 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series
		Dim SeriesPoint4 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint(CType("Pass 3", Object), New Object() {CType(10, Object)})
		Dim FullStackedBarSeriesView5 As DevExpress.XtraCharts.FullStackedBarSeriesView = New DevExpress.XtraCharts.FullStackedBarSeriesView
		Dim RectangleGradientFillOptions4 As DevExpress.XtraCharts.RectangleGradientFillOptions = New DevExpress.XtraCharts.RectangleGradientFillOptions
		Dim FullStackedBarPointOptions5 As DevExpress.XtraCharts.FullStackedBarPointOptions = New DevExpress.XtraCharts.FullStackedBarPointOptions
		Dim FullStackedBarPointOptions6 As DevExpress.XtraCharts.FullStackedBarPointOptions = New DevExpress.XtraCharts.FullStackedBarPointOptions
		Dim Series5 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series
		Dim SeriesPoint5 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint(CType("Pass 3", Object), New Object() {CType(20, Object)})
		Dim FullStackedBarSeriesView6 As DevExpress.XtraCharts.FullStackedBarSeriesView = New DevExpress.XtraCharts.FullStackedBarSeriesView
		Dim RectangleGradientFillOptions5 As DevExpress.XtraCharts.RectangleGradientFillOptions = New DevExpress.XtraCharts.RectangleGradientFillOptions
		Dim FullStackedBarSeriesLabel4 As DevExpress.XtraCharts.FullStackedBarSeriesLabel = New DevExpress.XtraCharts.FullStackedBarSeriesLabel
		Dim FullStackedBarPointOptions7 As DevExpress.XtraCharts.FullStackedBarPointOptions = New DevExpress.XtraCharts.FullStackedBarPointOptions
		Dim Series6 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series
		Dim SeriesPoint6 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint(CType("Pass 3", Object), New Object() {CType(30, Object)})
		Dim FullStackedBarSeriesView7 As DevExpress.XtraCharts.FullStackedBarSeriesView = New DevExpress.XtraCharts.FullStackedBarSeriesView
		Dim RectangleGradientFillOptions6 As DevExpress.XtraCharts.RectangleGradientFillOptions = New DevExpress.XtraCharts.RectangleGradientFillOptions
		Dim FullStackedBarPointOptions8 As DevExpress.XtraCharts.FullStackedBarPointOptions = New DevExpress.XtraCharts.FullStackedBarPointOptions
		Dim Series7 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series
		Dim SeriesPoint7 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint(CType("Pass 2", Object), New Object() {CType(10, Object)})
		Dim FullStackedBarSeriesView8 As DevExpress.XtraCharts.FullStackedBarSeriesView = New DevExpress.XtraCharts.FullStackedBarSeriesView
		Dim RectangleGradientFillOptions7 As DevExpress.XtraCharts.RectangleGradientFillOptions = New DevExpress.XtraCharts.RectangleGradientFillOptions
		Dim FullStackedBarPointOptions9 As DevExpress.XtraCharts.FullStackedBarPointOptions = New DevExpress.XtraCharts.FullStackedBarPointOptions
		Dim FullStackedBarPointOptions10 As DevExpress.XtraCharts.FullStackedBarPointOptions = New DevExpress.XtraCharts.FullStackedBarPointOptions
		Dim Series8 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series
		Dim SeriesPoint8 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint(CType("Pass 2", Object), New Object() {CType(20, Object)})
		Dim FullStackedBarSeriesView9 As DevExpress.XtraCharts.FullStackedBarSeriesView = New DevExpress.XtraCharts.FullStackedBarSeriesView
		Dim RectangleGradientFillOptions8 As DevExpress.XtraCharts.RectangleGradientFillOptions = New DevExpress.XtraCharts.RectangleGradientFillOptions
		Dim FullStackedBarSeriesLabel5 As DevExpress.XtraCharts.FullStackedBarSeriesLabel = New DevExpress.XtraCharts.FullStackedBarSeriesLabel
		Dim FullStackedBarPointOptions11 As DevExpress.XtraCharts.FullStackedBarPointOptions = New DevExpress.XtraCharts.FullStackedBarPointOptions
		Dim Series9 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series
		Dim SeriesPoint9 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint(CType("Pass 2", Object), New Object() {CType(30, Object)})
		Dim FullStackedBarSeriesView10 As DevExpress.XtraCharts.FullStackedBarSeriesView = New DevExpress.XtraCharts.FullStackedBarSeriesView
		Dim RectangleGradientFillOptions9 As DevExpress.XtraCharts.RectangleGradientFillOptions = New DevExpress.XtraCharts.RectangleGradientFillOptions
		Dim FullStackedBarPointOptions12 As DevExpress.XtraCharts.FullStackedBarPointOptions = New DevExpress.XtraCharts.FullStackedBarPointOptions
		Dim Series10 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series
		Dim SeriesPoint10 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint(CType("Pass 1", Object), New Object() {CType(10, Object)})
		Dim FullStackedBarSeriesView11 As DevExpress.XtraCharts.FullStackedBarSeriesView = New DevExpress.XtraCharts.FullStackedBarSeriesView
		Dim RectangleGradientFillOptions10 As DevExpress.XtraCharts.RectangleGradientFillOptions = New DevExpress.XtraCharts.RectangleGradientFillOptions
		Dim FullStackedBarPointOptions13 As DevExpress.XtraCharts.FullStackedBarPointOptions = New DevExpress.XtraCharts.FullStackedBarPointOptions
		Dim FullStackedBarPointOptions14 As DevExpress.XtraCharts.FullStackedBarPointOptions = New DevExpress.XtraCharts.FullStackedBarPointOptions
		Dim Series11 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series
		Dim SeriesPoint11 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint(CType("Pass 1", Object), New Object() {CType(20, Object)})
		Dim FullStackedBarSeriesView12 As DevExpress.XtraCharts.FullStackedBarSeriesView = New DevExpress.XtraCharts.FullStackedBarSeriesView
		Dim RectangleGradientFillOptions11 As DevExpress.XtraCharts.RectangleGradientFillOptions = New DevExpress.XtraCharts.RectangleGradientFillOptions
		Dim FullStackedBarSeriesLabel6 As DevExpress.XtraCharts.FullStackedBarSeriesLabel = New DevExpress.XtraCharts.FullStackedBarSeriesLabel
		Dim FullStackedBarPointOptions15 As DevExpress.XtraCharts.FullStackedBarPointOptions = New DevExpress.XtraCharts.FullStackedBarPointOptions
		Dim Series12 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series
		Dim SeriesPoint12 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint(CType("Pass 1", Object), New Object() {CType(30, Object)})
		Dim FullStackedBarSeriesView13 As DevExpress.XtraCharts.FullStackedBarSeriesView = New DevExpress.XtraCharts.FullStackedBarSeriesView
		Dim RectangleGradientFillOptions12 As DevExpress.XtraCharts.RectangleGradientFillOptions = New DevExpress.XtraCharts.RectangleGradientFillOptions
		Dim FullStackedBarPointOptions16 As DevExpress.XtraCharts.FullStackedBarPointOptions = New DevExpress.XtraCharts.FullStackedBarPointOptions
		Dim FullStackedBarSeriesView14 As DevExpress.XtraCharts.FullStackedBarSeriesView = New DevExpress.XtraCharts.FullStackedBarSeriesView
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmHistAnalysis))
		Me.ToolTipController1 = New DevExpress.Utils.ToolTipController(Me.components)
		Me.HtmluiControl1 = New Syncfusion.Windows.Forms.HTMLUI.HTMLUIControl
		Me.chartHistByChapter = New DevExpress.XtraCharts.ChartControl
		Me.chartHistByPass = New DevExpress.XtraCharts.ChartControl
		Me.btnPrint = New System.Windows.Forms.PictureBox
		CType(Me.HtmluiControl1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.HtmluiControl1.SuspendLayout()
		CType(Me.chartHistByChapter, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(XYDiagram1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Series1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(FullStackedBarSeriesView1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(FullStackedBarSeriesLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Series2, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(FullStackedBarSeriesView2, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(FullStackedBarSeriesLabel2, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Series3, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(FullStackedBarSeriesView3, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(FullStackedBarSeriesLabel3, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(FullStackedBarSeriesView4, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.chartHistByPass, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(XYDiagram2, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Series4, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(FullStackedBarSeriesView5, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Series5, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(FullStackedBarSeriesView6, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(FullStackedBarSeriesLabel4, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Series6, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(FullStackedBarSeriesView7, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Series7, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(FullStackedBarSeriesView8, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Series8, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(FullStackedBarSeriesView9, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(FullStackedBarSeriesLabel5, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Series9, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(FullStackedBarSeriesView10, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Series10, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(FullStackedBarSeriesView11, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Series11, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(FullStackedBarSeriesView12, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(FullStackedBarSeriesLabel6, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Series12, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(FullStackedBarSeriesView13, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(FullStackedBarSeriesView14, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.btnPrint, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'ToolTipController1
		'
		Me.ToolTipController1.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
		Me.ToolTipController1.AppearanceTitle.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
		Me.ToolTipController1.AppearanceTitle.Options.UseFont = True
		Me.ToolTipController1.IconSize = DevExpress.Utils.ToolTipIconSize.Large
		Me.ToolTipController1.InitialDelay = 2000
		Me.ToolTipController1.Rounded = True
		Me.ToolTipController1.RoundRadius = 15
		Me.ToolTipController1.ToolTipType = DevExpress.Utils.ToolTipType.SuperTip
		'
		'HtmluiControl1
		'
		Me.HtmluiControl1.AutoScroll = True
		Me.HtmluiControl1.AutoScrollMinSize = New System.Drawing.Size(690, 609)
		Me.HtmluiControl1.BackColor = System.Drawing.Color.White
		Me.HtmluiControl1.Controls.Add(Me.chartHistByChapter)
		Me.HtmluiControl1.Controls.Add(Me.chartHistByPass)
		Me.HtmluiControl1.EnableMultithreading = False
		Me.HtmluiControl1.IsOriginalTextCached = True
		Me.HtmluiControl1.Location = New System.Drawing.Point(13, 31)
		Me.HtmluiControl1.Name = "HtmluiControl1"
		Me.HtmluiControl1.ShowTitle = False
		Me.HtmluiControl1.Size = New System.Drawing.Size(716, 624)
		Me.HtmluiControl1.StartupDocument = ""
		Me.HtmluiControl1.StartupFolder = ""
		Me.ToolTipController1.SetSuperTip(Me.HtmluiControl1, Nothing)
		Me.HtmluiControl1.TabIndex = 99
		Me.HtmluiControl1.Tag = "9999"
		Me.HtmluiControl1.Text = "<html/>"
		'
		'chartHistByChapter
		'
		Me.chartHistByChapter.BorderOptions.Color = System.Drawing.Color.Transparent
		XYDiagram1.AxisX.Visible = False
		XYDiagram1.AxisX.Alignment = DevExpress.XtraCharts.AxisAlignment.Zero
		XYDiagram1.AxisX.Tickmarks.MinorVisible = False
		XYDiagram1.AxisX.VisibleInPanesSerializable = "-1"
		XYDiagram1.AxisX.GridLines.Visible = True
		XYDiagram1.AxisX.Range.SideMarginsEnabled = True
		XYDiagram1.AxisY.Visible = False
		XYDiagram1.AxisY.Alignment = DevExpress.XtraCharts.AxisAlignment.Zero
		XYDiagram1.AxisY.Title.Alignment = System.Drawing.StringAlignment.Near
		XYDiagram1.AxisY.Tickmarks.MinorVisible = False
		XYDiagram1.AxisY.VisibleInPanesSerializable = "-1"
		XYDiagram1.AxisY.GridSpacing = 0.1
		XYDiagram1.AxisY.GridSpacingAuto = False
		XYDiagram1.AxisY.GridLines.Visible = False
		XYDiagram1.AxisY.Range.MinValueSerializable = "0"
		XYDiagram1.AxisY.Range.MaxValueSerializable = "1.02"
		XYDiagram1.AxisY.Range.Auto = False
		XYDiagram1.AxisY.Range.AlwaysShowZeroLevel = False
		XYDiagram1.AxisY.Range.SideMarginsEnabled = True
		XYDiagram1.DefaultPane.BackColor = System.Drawing.Color.Transparent
		XYDiagram1.DefaultPane.Shadow.Size = 1
		XYDiagram1.DefaultPane.Shadow.Color = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
		XYDiagram1.Rotated = True
		Me.chartHistByChapter.Diagram = XYDiagram1
		Me.chartHistByChapter.FillStyle.FillMode = DevExpress.XtraCharts.FillMode.Gradient
		Me.chartHistByChapter.Legend.AlignmentVertical = DevExpress.XtraCharts.LegendAlignmentVertical.Center
		Me.chartHistByChapter.Legend.Visible = False
		Me.chartHistByChapter.Legend.MarkerSize = New System.Drawing.Size(25, 15)
		Me.chartHistByChapter.Legend.SpacingVertical = 0
		Me.chartHistByChapter.Legend.SpacingHorizontal = 0
		Me.chartHistByChapter.Legend.FillStyle.FillMode = DevExpress.XtraCharts.FillMode.Gradient
		Me.chartHistByChapter.Legend.BackColor = System.Drawing.Color.White
		Me.chartHistByChapter.Legend.Border.Visible = False
		Me.chartHistByChapter.Legend.Shadow.Size = 1
		Me.chartHistByChapter.Location = New System.Drawing.Point(64, 188)
		Me.chartHistByChapter.Name = "chartHistByChapter"
		Me.chartHistByChapter.PaletteName = "Cram_Palette"
		Me.chartHistByChapter.PaletteRepository.Add("Cram_Palette", Palette1)
		Series1.Name = "Correct"
		Series1.Points.AddRange(New DevExpress.XtraCharts.SeriesPoint() {SeriesPoint1})
		FullStackedBarSeriesView1.BarWidth = 0.4
		FullStackedBarSeriesView1.Border.Visible = False
		FullStackedBarSeriesView1.FillStyle.FillMode = DevExpress.XtraCharts.FillMode.Gradient
		RectangleGradientFillOptions1.GradientMode = DevExpress.XtraCharts.RectangleGradientMode.LeftToRight
		RectangleGradientFillOptions1.Color2 = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
		FullStackedBarSeriesView1.FillStyle.Options = RectangleGradientFillOptions1
		FullStackedBarSeriesView1.Shadow.Visible = True
		FullStackedBarSeriesView1.Color = System.Drawing.Color.Green
		Series1.View = FullStackedBarSeriesView1
		FullStackedBarSeriesLabel1.Visible = False
		FullStackedBarSeriesLabel1.OverlappingOptionsTypeName = "OverlappingOptions"
		Series1.Label = FullStackedBarSeriesLabel1
		FullStackedBarPointOptions1.PercentOptions.ValueAsPercent = False
		Series1.PointOptions = FullStackedBarPointOptions1
		FullStackedBarPointOptions2.PercentOptions.ValueAsPercent = False
		Series1.LegendPointOptions = FullStackedBarPointOptions2
		Series1.SynchronizePointOptions = False
		Series2.Name = "Wrong"
		Series2.Points.AddRange(New DevExpress.XtraCharts.SeriesPoint() {SeriesPoint2})
		FullStackedBarSeriesView2.BarWidth = 0.4
		FullStackedBarSeriesView2.Border.Color = System.Drawing.Color.White
		FullStackedBarSeriesView2.Border.Visible = False
		FullStackedBarSeriesView2.FillStyle.FillMode = DevExpress.XtraCharts.FillMode.Gradient
		RectangleGradientFillOptions2.GradientMode = DevExpress.XtraCharts.RectangleGradientMode.LeftToRight
		RectangleGradientFillOptions2.Color2 = System.Drawing.Color.LightGray
		FullStackedBarSeriesView2.FillStyle.Options = RectangleGradientFillOptions2
		FullStackedBarSeriesView2.Shadow.Visible = True
		FullStackedBarSeriesView2.Color = System.Drawing.Color.Firebrick
		Series2.View = FullStackedBarSeriesView2
		FullStackedBarSeriesLabel2.Visible = False
		FullStackedBarSeriesLabel2.Font = New System.Drawing.Font("Arial", 8.0!)
		FullStackedBarSeriesLabel2.FillStyle.FillMode = DevExpress.XtraCharts.FillMode.Gradient
		FullStackedBarSeriesLabel2.OverlappingOptionsTypeName = "OverlappingOptions"
		Series2.Label = FullStackedBarSeriesLabel2
		FullStackedBarPointOptions3.PercentOptions.ValueAsPercent = False
		Series2.PointOptions = FullStackedBarPointOptions3
		Series3.Name = "Not Answered"
		Series3.Points.AddRange(New DevExpress.XtraCharts.SeriesPoint() {SeriesPoint3})
		FullStackedBarSeriesView3.BarWidth = 0.4
		FullStackedBarSeriesView3.Border.Visible = False
		FullStackedBarSeriesView3.FillStyle.FillMode = DevExpress.XtraCharts.FillMode.Gradient
		RectangleGradientFillOptions3.GradientMode = DevExpress.XtraCharts.RectangleGradientMode.LeftToRight
		RectangleGradientFillOptions3.Color2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
		FullStackedBarSeriesView3.FillStyle.Options = RectangleGradientFillOptions3
		FullStackedBarSeriesView3.Shadow.Visible = True
		FullStackedBarSeriesView3.Color = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
		Series3.View = FullStackedBarSeriesView3
		FullStackedBarSeriesLabel3.Visible = False
		FullStackedBarSeriesLabel3.OverlappingOptionsTypeName = "OverlappingOptions"
		Series3.Label = FullStackedBarSeriesLabel3
		FullStackedBarPointOptions4.PercentOptions.ValueAsPercent = False
		Series3.PointOptions = FullStackedBarPointOptions4
		Me.chartHistByChapter.SeriesSerializable = New DevExpress.XtraCharts.Series() {Series1, Series2, Series3}
		Me.chartHistByChapter.SeriesTemplate.View = FullStackedBarSeriesView4
		Me.chartHistByChapter.Size = New System.Drawing.Size(633, 56)
		Me.ToolTipController1.SetSuperTip(Me.chartHistByChapter, Nothing)
		Me.chartHistByChapter.TabIndex = 100
		'
		'chartHistByPass
		'
		Me.chartHistByPass.BorderOptions.Color = System.Drawing.Color.Transparent
		XYDiagram2.AxisX.Alignment = DevExpress.XtraCharts.AxisAlignment.Zero
		XYDiagram2.AxisX.Tickmarks.MinorVisible = False
		XYDiagram2.AxisX.VisibleInPanesSerializable = "-1"
		XYDiagram2.AxisX.GridLines.Visible = True
		XYDiagram2.AxisX.Range.SideMarginsEnabled = True
		XYDiagram2.AxisY.Visible = False
		XYDiagram2.AxisY.Alignment = DevExpress.XtraCharts.AxisAlignment.Zero
		XYDiagram2.AxisY.Title.Alignment = System.Drawing.StringAlignment.Near
		XYDiagram2.AxisY.Tickmarks.MinorVisible = False
		XYDiagram2.AxisY.VisibleInPanesSerializable = "-1"
		XYDiagram2.AxisY.GridSpacing = 0.1
		XYDiagram2.AxisY.GridSpacingAuto = False
		XYDiagram2.AxisY.GridLines.Visible = False
		XYDiagram2.AxisY.Range.MinValueSerializable = "0"
		XYDiagram2.AxisY.Range.MaxValueSerializable = "1.02"
		XYDiagram2.AxisY.Range.Auto = False
		XYDiagram2.AxisY.Range.AlwaysShowZeroLevel = False
		XYDiagram2.AxisY.Range.SideMarginsEnabled = True
		XYDiagram2.DefaultPane.BackColor = System.Drawing.Color.Transparent
		XYDiagram2.DefaultPane.Shadow.Size = 1
		XYDiagram2.DefaultPane.Shadow.Color = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
		XYDiagram2.Rotated = True
		Me.chartHistByPass.Diagram = XYDiagram2
		Me.chartHistByPass.FillStyle.FillMode = DevExpress.XtraCharts.FillMode.Gradient
		Me.chartHistByPass.Legend.AlignmentVertical = DevExpress.XtraCharts.LegendAlignmentVertical.Center
		Me.chartHistByPass.Legend.Visible = False
		Me.chartHistByPass.Legend.MarkerSize = New System.Drawing.Size(25, 15)
		Me.chartHistByPass.Legend.SpacingVertical = 0
		Me.chartHistByPass.Legend.SpacingHorizontal = 0
		Me.chartHistByPass.Legend.FillStyle.FillMode = DevExpress.XtraCharts.FillMode.Gradient
		Me.chartHistByPass.Legend.BackColor = System.Drawing.Color.White
		Me.chartHistByPass.Legend.Border.Visible = False
		Me.chartHistByPass.Legend.Shadow.Size = 1
		Me.chartHistByPass.Location = New System.Drawing.Point(26, 11)
		Me.chartHistByPass.Name = "chartHistByPass"
		Me.chartHistByPass.PaletteName = "Cram_Palette"
		Me.chartHistByPass.PaletteRepository.Add("Cram_Palette", Palette2)
		Series4.Name = "Correct"
		Series4.Points.AddRange(New DevExpress.XtraCharts.SeriesPoint() {SeriesPoint4})
		FullStackedBarSeriesView5.BarWidth = 0.4
		FullStackedBarSeriesView5.Border.Visible = False
		FullStackedBarSeriesView5.FillStyle.FillMode = DevExpress.XtraCharts.FillMode.Gradient
		RectangleGradientFillOptions4.GradientMode = DevExpress.XtraCharts.RectangleGradientMode.LeftToRight
		RectangleGradientFillOptions4.Color2 = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
		FullStackedBarSeriesView5.FillStyle.Options = RectangleGradientFillOptions4
		FullStackedBarSeriesView5.Shadow.Visible = True
		FullStackedBarSeriesView5.Color = System.Drawing.Color.Green
		Series4.View = FullStackedBarSeriesView5
		FullStackedBarPointOptions5.PercentOptions.ValueAsPercent = False
		Series4.PointOptions = FullStackedBarPointOptions5
		FullStackedBarPointOptions6.PercentOptions.ValueAsPercent = False
		Series4.LegendPointOptions = FullStackedBarPointOptions6
		Series4.SynchronizePointOptions = False
		Series5.Name = "Wrong"
		Series5.Points.AddRange(New DevExpress.XtraCharts.SeriesPoint() {SeriesPoint5})
		FullStackedBarSeriesView6.BarWidth = 0.4
		FullStackedBarSeriesView6.Border.Color = System.Drawing.Color.White
		FullStackedBarSeriesView6.Border.Visible = False
		FullStackedBarSeriesView6.FillStyle.FillMode = DevExpress.XtraCharts.FillMode.Gradient
		RectangleGradientFillOptions5.GradientMode = DevExpress.XtraCharts.RectangleGradientMode.LeftToRight
		RectangleGradientFillOptions5.Color2 = System.Drawing.Color.LightGray
		FullStackedBarSeriesView6.FillStyle.Options = RectangleGradientFillOptions5
		FullStackedBarSeriesView6.Shadow.Visible = True
		FullStackedBarSeriesView6.Color = System.Drawing.Color.Firebrick
		Series5.View = FullStackedBarSeriesView6
		FullStackedBarSeriesLabel4.Font = New System.Drawing.Font("Arial", 8.0!)
		FullStackedBarSeriesLabel4.FillStyle.FillMode = DevExpress.XtraCharts.FillMode.Gradient
		FullStackedBarSeriesLabel4.OverlappingOptionsTypeName = "OverlappingOptions"
		Series5.Label = FullStackedBarSeriesLabel4
		FullStackedBarPointOptions7.PercentOptions.ValueAsPercent = False
		Series5.PointOptions = FullStackedBarPointOptions7
		Series6.Name = "Not Answered"
		Series6.Points.AddRange(New DevExpress.XtraCharts.SeriesPoint() {SeriesPoint6})
		FullStackedBarSeriesView7.BarWidth = 0.4
		FullStackedBarSeriesView7.Border.Visible = False
		FullStackedBarSeriesView7.FillStyle.FillMode = DevExpress.XtraCharts.FillMode.Gradient
		RectangleGradientFillOptions6.GradientMode = DevExpress.XtraCharts.RectangleGradientMode.LeftToRight
		RectangleGradientFillOptions6.Color2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
		FullStackedBarSeriesView7.FillStyle.Options = RectangleGradientFillOptions6
		FullStackedBarSeriesView7.Shadow.Visible = True
		FullStackedBarSeriesView7.Color = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
		Series6.View = FullStackedBarSeriesView7
		FullStackedBarPointOptions8.PercentOptions.ValueAsPercent = False
		Series6.PointOptions = FullStackedBarPointOptions8
		Series7.Name = "Series 1"
		Series7.Points.AddRange(New DevExpress.XtraCharts.SeriesPoint() {SeriesPoint7})
		FullStackedBarSeriesView8.BarWidth = 0.4
		FullStackedBarSeriesView8.Border.Visible = False
		FullStackedBarSeriesView8.FillStyle.FillMode = DevExpress.XtraCharts.FillMode.Gradient
		RectangleGradientFillOptions7.GradientMode = DevExpress.XtraCharts.RectangleGradientMode.LeftToRight
		RectangleGradientFillOptions7.Color2 = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
		FullStackedBarSeriesView8.FillStyle.Options = RectangleGradientFillOptions7
		FullStackedBarSeriesView8.Shadow.Visible = True
		FullStackedBarSeriesView8.Color = System.Drawing.Color.Green
		Series7.View = FullStackedBarSeriesView8
		FullStackedBarPointOptions9.PercentOptions.ValueAsPercent = False
		Series7.PointOptions = FullStackedBarPointOptions9
		FullStackedBarPointOptions10.PercentOptions.ValueAsPercent = False
		Series7.LegendPointOptions = FullStackedBarPointOptions10
		Series7.SynchronizePointOptions = False
		Series8.Name = "Series 2"
		Series8.Points.AddRange(New DevExpress.XtraCharts.SeriesPoint() {SeriesPoint8})
		FullStackedBarSeriesView9.BarWidth = 0.4
		FullStackedBarSeriesView9.Border.Color = System.Drawing.Color.White
		FullStackedBarSeriesView9.Border.Visible = False
		FullStackedBarSeriesView9.FillStyle.FillMode = DevExpress.XtraCharts.FillMode.Gradient
		RectangleGradientFillOptions8.GradientMode = DevExpress.XtraCharts.RectangleGradientMode.LeftToRight
		RectangleGradientFillOptions8.Color2 = System.Drawing.Color.LightGray
		FullStackedBarSeriesView9.FillStyle.Options = RectangleGradientFillOptions8
		FullStackedBarSeriesView9.Shadow.Visible = True
		FullStackedBarSeriesView9.Color = System.Drawing.Color.Firebrick
		Series8.View = FullStackedBarSeriesView9
		FullStackedBarSeriesLabel5.Font = New System.Drawing.Font("Arial", 8.0!)
		FullStackedBarSeriesLabel5.FillStyle.FillMode = DevExpress.XtraCharts.FillMode.Gradient
		FullStackedBarSeriesLabel5.OverlappingOptionsTypeName = "OverlappingOptions"
		Series8.Label = FullStackedBarSeriesLabel5
		FullStackedBarPointOptions11.PercentOptions.ValueAsPercent = False
		Series8.PointOptions = FullStackedBarPointOptions11
		Series9.Name = "Series 3"
		Series9.Points.AddRange(New DevExpress.XtraCharts.SeriesPoint() {SeriesPoint9})
		FullStackedBarSeriesView10.BarWidth = 0.4
		FullStackedBarSeriesView10.Border.Visible = False
		FullStackedBarSeriesView10.FillStyle.FillMode = DevExpress.XtraCharts.FillMode.Gradient
		RectangleGradientFillOptions9.GradientMode = DevExpress.XtraCharts.RectangleGradientMode.LeftToRight
		RectangleGradientFillOptions9.Color2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
		FullStackedBarSeriesView10.FillStyle.Options = RectangleGradientFillOptions9
		FullStackedBarSeriesView10.Shadow.Visible = True
		FullStackedBarSeriesView10.Color = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
		Series9.View = FullStackedBarSeriesView10
		FullStackedBarPointOptions12.PercentOptions.ValueAsPercent = False
		Series9.PointOptions = FullStackedBarPointOptions12
		Series10.Name = "Series 4"
		Series10.Points.AddRange(New DevExpress.XtraCharts.SeriesPoint() {SeriesPoint10})
		FullStackedBarSeriesView11.BarWidth = 0.4
		FullStackedBarSeriesView11.Border.Visible = False
		FullStackedBarSeriesView11.FillStyle.FillMode = DevExpress.XtraCharts.FillMode.Gradient
		RectangleGradientFillOptions10.GradientMode = DevExpress.XtraCharts.RectangleGradientMode.LeftToRight
		RectangleGradientFillOptions10.Color2 = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
		FullStackedBarSeriesView11.FillStyle.Options = RectangleGradientFillOptions10
		FullStackedBarSeriesView11.Shadow.Visible = True
		FullStackedBarSeriesView11.Color = System.Drawing.Color.Green
		Series10.View = FullStackedBarSeriesView11
		FullStackedBarPointOptions13.PercentOptions.ValueAsPercent = False
		Series10.PointOptions = FullStackedBarPointOptions13
		FullStackedBarPointOptions14.PercentOptions.ValueAsPercent = False
		Series10.LegendPointOptions = FullStackedBarPointOptions14
		Series10.SynchronizePointOptions = False
		Series11.Name = "Series 5"
		Series11.Points.AddRange(New DevExpress.XtraCharts.SeriesPoint() {SeriesPoint11})
		FullStackedBarSeriesView12.BarWidth = 0.4
		FullStackedBarSeriesView12.Border.Color = System.Drawing.Color.White
		FullStackedBarSeriesView12.Border.Visible = False
		FullStackedBarSeriesView12.FillStyle.FillMode = DevExpress.XtraCharts.FillMode.Gradient
		RectangleGradientFillOptions11.GradientMode = DevExpress.XtraCharts.RectangleGradientMode.LeftToRight
		RectangleGradientFillOptions11.Color2 = System.Drawing.Color.LightGray
		FullStackedBarSeriesView12.FillStyle.Options = RectangleGradientFillOptions11
		FullStackedBarSeriesView12.Shadow.Visible = True
		FullStackedBarSeriesView12.Color = System.Drawing.Color.Firebrick
		Series11.View = FullStackedBarSeriesView12
		FullStackedBarSeriesLabel6.Font = New System.Drawing.Font("Arial", 8.0!)
		FullStackedBarSeriesLabel6.FillStyle.FillMode = DevExpress.XtraCharts.FillMode.Gradient
		FullStackedBarSeriesLabel6.OverlappingOptionsTypeName = "OverlappingOptions"
		Series11.Label = FullStackedBarSeriesLabel6
		FullStackedBarPointOptions15.PercentOptions.ValueAsPercent = False
		Series11.PointOptions = FullStackedBarPointOptions15
		Series12.Name = "Series 6"
		Series12.Points.AddRange(New DevExpress.XtraCharts.SeriesPoint() {SeriesPoint12})
		FullStackedBarSeriesView13.BarWidth = 0.4
		FullStackedBarSeriesView13.Border.Visible = False
		FullStackedBarSeriesView13.FillStyle.FillMode = DevExpress.XtraCharts.FillMode.Gradient
		RectangleGradientFillOptions12.GradientMode = DevExpress.XtraCharts.RectangleGradientMode.LeftToRight
		RectangleGradientFillOptions12.Color2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
		FullStackedBarSeriesView13.FillStyle.Options = RectangleGradientFillOptions12
		FullStackedBarSeriesView13.Shadow.Visible = True
		FullStackedBarSeriesView13.Color = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
		Series12.View = FullStackedBarSeriesView13
		FullStackedBarPointOptions16.PercentOptions.ValueAsPercent = False
		Series12.PointOptions = FullStackedBarPointOptions16
		Me.chartHistByPass.SeriesSerializable = New DevExpress.XtraCharts.Series() {Series4, Series5, Series6, Series7, Series8, Series9, Series10, Series11, Series12}
		Me.chartHistByPass.SeriesTemplate.View = FullStackedBarSeriesView14
		Me.chartHistByPass.Size = New System.Drawing.Size(671, 150)
		Me.ToolTipController1.SetSuperTip(Me.chartHistByPass, Nothing)
		Me.chartHistByPass.TabIndex = 99
		'
		'btnPrint
		'
		Me.btnPrint.BackColor = System.Drawing.Color.Transparent
		Me.btnPrint.Cursor = System.Windows.Forms.Cursors.Hand
		Me.btnPrint.Image = My.Resources.Resources.printer
		Me.btnPrint.Location = New System.Drawing.Point(711, 10)
		Me.btnPrint.Name = "btnPrint"
		Me.btnPrint.Size = New System.Drawing.Size(16, 16)
		Me.btnPrint.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
		Me.ToolTipController1.SetSuperTip(Me.btnPrint, Nothing)
		Me.btnPrint.TabIndex = 101
		Me.btnPrint.TabStop = False
		Me.btnPrint.Tag = "9999"
		'
		'frmHistAnalysis
		'
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
		Me.BackgroundImage = My.Resources.Resources.home_back
		Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
		Me.ClientSize = New System.Drawing.Size(738, 694)
		Me.Controls.Add(Me.btnPrint)
		Me.Controls.Add(Me.HtmluiControl1)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmHistAnalysis"
		Me.ToolTipController1.SetSuperTip(Me, Nothing)
		Me.Text = "Historical Analysis"
		CType(Me.HtmluiControl1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.HtmluiControl1.ResumeLayout(False)
		CType(XYDiagram1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(FullStackedBarSeriesView1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(FullStackedBarSeriesLabel1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Series1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(FullStackedBarSeriesView2, System.ComponentModel.ISupportInitialize).EndInit()
		CType(FullStackedBarSeriesLabel2, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Series2, System.ComponentModel.ISupportInitialize).EndInit()
		CType(FullStackedBarSeriesView3, System.ComponentModel.ISupportInitialize).EndInit()
		CType(FullStackedBarSeriesLabel3, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Series3, System.ComponentModel.ISupportInitialize).EndInit()
		CType(FullStackedBarSeriesView4, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.chartHistByChapter, System.ComponentModel.ISupportInitialize).EndInit()
		CType(XYDiagram2, System.ComponentModel.ISupportInitialize).EndInit()
		CType(FullStackedBarSeriesView5, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Series4, System.ComponentModel.ISupportInitialize).EndInit()
		CType(FullStackedBarSeriesView6, System.ComponentModel.ISupportInitialize).EndInit()
		CType(FullStackedBarSeriesLabel4, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Series5, System.ComponentModel.ISupportInitialize).EndInit()
		CType(FullStackedBarSeriesView7, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Series6, System.ComponentModel.ISupportInitialize).EndInit()
		CType(FullStackedBarSeriesView8, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Series7, System.ComponentModel.ISupportInitialize).EndInit()
		CType(FullStackedBarSeriesView9, System.ComponentModel.ISupportInitialize).EndInit()
		CType(FullStackedBarSeriesLabel5, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Series8, System.ComponentModel.ISupportInitialize).EndInit()
		CType(FullStackedBarSeriesView10, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Series9, System.ComponentModel.ISupportInitialize).EndInit()
		CType(FullStackedBarSeriesView11, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Series10, System.ComponentModel.ISupportInitialize).EndInit()
		CType(FullStackedBarSeriesView12, System.ComponentModel.ISupportInitialize).EndInit()
		CType(FullStackedBarSeriesLabel6, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Series11, System.ComponentModel.ISupportInitialize).EndInit()
		CType(FullStackedBarSeriesView13, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Series12, System.ComponentModel.ISupportInitialize).EndInit()
		CType(FullStackedBarSeriesView14, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.chartHistByPass, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.btnPrint, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)

	End Sub
	Friend WithEvents ToolTipController1 As DevExpress.Utils.ToolTipController
	Friend WithEvents HtmluiControl1 As Syncfusion.Windows.Forms.HTMLUI.HTMLUIControl
	Friend WithEvents chartHistByPass As DevExpress.XtraCharts.ChartControl
	Friend WithEvents chartHistByChapter As DevExpress.XtraCharts.ChartControl
	Friend WithEvents btnPrint As System.Windows.Forms.PictureBox
End Class
