Imports DevExpress.XtraCharts

''' <summary>
''' Builds a one-page results report. The page header holds labels filled in BeforePrint and two
''' charts placed in WinControlContainers. The detail band prints ChapterCode and ChapterDesc for
''' each row of Simulated_Results_By_Chapter, and GroupHeader1 sorts those rows by ChapterCode in
''' ascending order.
''' </summary>
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Public Class XtraReport1
    Inherits DevExpress.XtraReports.UI.XtraReport

    'XtraReport overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed components are released only on the explicit Dispose path, when disposing is
        ' True, and only if the designer created the container.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Page Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Designer
    'It can be modified using the Page Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim XyDiagram1 As DevExpress.XtraCharts.XYDiagram = New DevExpress.XtraCharts.XYDiagram
        Dim RectangleGradientFillOptions1 As DevExpress.XtraCharts.RectangleGradientFillOptions = New DevExpress.XtraCharts.RectangleGradientFillOptions
        Dim RectangleGradientFillOptions2 As DevExpress.XtraCharts.RectangleGradientFillOptions = New DevExpress.XtraCharts.RectangleGradientFillOptions
        Dim PaletteEntry1 As DevExpress.XtraCharts.PaletteEntry = New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(37, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(37, Byte), Integer)))
        Dim PaletteEntry2 As DevExpress.XtraCharts.PaletteEntry = New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(89, Byte), Integer), CType(CType(89, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(89, Byte), Integer), CType(CType(89, Byte), Integer)))
        Dim PaletteEntry3 As DevExpress.XtraCharts.PaletteEntry = New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.Silver, System.Drawing.Color.Silver)
        Dim Palette1 As DevExpress.XtraCharts.Palette = New DevExpress.XtraCharts.Palette("Cram_Palette", DevExpress.XtraCharts.PaletteScaleMode.Repeat, New DevExpress.XtraCharts.PaletteEntry() {PaletteEntry1, PaletteEntry2, PaletteEntry3})
        Dim Series1 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series
        Dim SeriesPoint1 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint("Pass 1", New Object() {CType(10, Object)})
        Dim FullStackedBarSeriesView1 As DevExpress.XtraCharts.FullStackedBarSeriesView = New DevExpress.XtraCharts.FullStackedBarSeriesView
        Dim RectangleGradientFillOptions3 As DevExpress.XtraCharts.RectangleGradientFillOptions = New DevExpress.XtraCharts.RectangleGradientFillOptions
        Dim FullStackedBarSeriesLabel1 As DevExpress.XtraCharts.FullStackedBarSeriesLabel = New DevExpress.XtraCharts.FullStackedBarSeriesLabel
        Dim FullStackedBarPointOptions1 As DevExpress.XtraCharts.FullStackedBarPointOptions = New DevExpress.XtraCharts.FullStackedBarPointOptions
        Dim Series2 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series
        Dim SeriesPoint2 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint("Pass 1", New Object() {CType(30, Object)})
        Dim FullStackedBarSeriesView2 As DevExpress.XtraCharts.FullStackedBarSeriesView = New DevExpress.XtraCharts.FullStackedBarSeriesView
        Dim RectangleGradientFillOptions4 As DevExpress.XtraCharts.RectangleGradientFillOptions = New DevExpress.XtraCharts.RectangleGradientFillOptions
        Dim FullStackedBarSeriesLabel2 As DevExpress.XtraCharts.FullStackedBarSeriesLabel = New DevExpress.XtraCharts.FullStackedBarSeriesLabel
        Dim FullStackedBarSeriesView3 As DevExpress.XtraCharts.FullStackedBarSeriesView = New DevExpress.XtraCharts.FullStackedBarSeriesView
        Dim XyDiagram2 As DevExpress.XtraCharts.XYDiagram = New DevExpress.XtraCharts.XYDiagram
        Dim RectangleGradientFillOptions5 As DevExpress.XtraCharts.RectangleGradientFillOptions = New DevExpress.XtraCharts.RectangleGradientFillOptions
        Dim ConstantLine1 As DevExpress.XtraCharts.ConstantLine = New DevExpress.XtraCharts.ConstantLine
        Dim PaletteEntry4 As DevExpress.XtraCharts.PaletteEntry = New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(37, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(37, Byte), Integer)))
        Dim PaletteEntry5 As DevExpress.XtraCharts.PaletteEntry = New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.Red, System.Drawing.Color.Red)
        Dim PaletteEntry6 As DevExpress.XtraCharts.PaletteEntry = New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.Silver, System.Drawing.Color.Silver)
        Dim Palette2 As DevExpress.XtraCharts.Palette = New DevExpress.XtraCharts.Palette("CramPallet", DevExpress.XtraCharts.PaletteScaleMode.Repeat, New DevExpress.XtraCharts.PaletteEntry() {PaletteEntry4, PaletteEntry5, PaletteEntry6})
        Dim PaletteEntry7 As DevExpress.XtraCharts.PaletteEntry = New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.Silver, System.Drawing.Color.Silver)
        Dim Palette3 As DevExpress.XtraCharts.Palette = New DevExpress.XtraCharts.Palette("Palette 1", DevExpress.XtraCharts.PaletteScaleMode.Repeat, New DevExpress.XtraCharts.PaletteEntry() {PaletteEntry7})
        Dim Series3 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series
        Dim FullStackedBarSeriesView4 As DevExpress.XtraCharts.FullStackedBarSeriesView = New DevExpress.XtraCharts.FullStackedBarSeriesView
        Dim RectangleGradientFillOptions6 As DevExpress.XtraCharts.RectangleGradientFillOptions = New DevExpress.XtraCharts.RectangleGradientFillOptions
        Dim FullStackedBarSeriesLabel3 As DevExpress.XtraCharts.FullStackedBarSeriesLabel = New DevExpress.XtraCharts.FullStackedBarSeriesLabel
        Dim Series4 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series
        Dim FullStackedBarSeriesView5 As DevExpress.XtraCharts.FullStackedBarSeriesView = New DevExpress.XtraCharts.FullStackedBarSeriesView
        Dim RectangleGradientFillOptions7 As DevExpress.XtraCharts.RectangleGradientFillOptions = New DevExpress.XtraCharts.RectangleGradientFillOptions
        Dim FullStackedBarSeriesLabel4 As DevExpress.XtraCharts.FullStackedBarSeriesLabel = New DevExpress.XtraCharts.FullStackedBarSeriesLabel
        Dim Series5 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series
        Dim FullStackedBarSeriesView6 As DevExpress.XtraCharts.FullStackedBarSeriesView = New DevExpress.XtraCharts.FullStackedBarSeriesView
        Dim RectangleGradientFillOptions8 As DevExpress.XtraCharts.RectangleGradientFillOptions = New DevExpress.XtraCharts.RectangleGradientFillOptions
        Dim FullStackedBarSeriesLabel5 As DevExpress.XtraCharts.FullStackedBarSeriesLabel = New DevExpress.XtraCharts.FullStackedBarSeriesLabel
        Dim FullStackedBarSeriesView7 As DevExpress.XtraCharts.FullStackedBarSeriesView = New DevExpress.XtraCharts.FullStackedBarSeriesView
        Dim ChartTitle1 As DevExpress.XtraCharts.ChartTitle = New DevExpress.XtraCharts.ChartTitle
        Me.SimulatedResultsByChapterBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.DaltaTia_Sim_Dataset = New AldaLin.DaltaTia_Sim_Dataset
        Me.Detail = New DevExpress.XtraReports.UI.DetailBand
        Me.XrLabel4 = New DevExpress.XtraReports.UI.XRLabel
        Me.XrLabel1 = New DevExpress.XtraReports.UI.XRLabel
        Me.XrLabel2 = New DevExpress.XtraReports.UI.XRLabel
        Me.PageHeader = New DevExpress.XtraReports.UI.PageHeaderBand
        Me.XrLabel5 = New DevExpress.XtraReports.UI.XRLabel
        Me.lblTitle = New DevExpress.XtraReports.UI.XRLabel
        Me.XrLabel3 = New DevExpress.XtraReports.UI.XRLabel
        Me.lblPassing = New DevExpress.XtraReports.UI.XRLabel
        Me.lblScore = New DevExpress.XtraReports.UI.XRLabel
        Me.WinControlContainer2 = New DevExpress.XtraReports.UI.WinControlContainer
        Me.chartScore = New DevExpress.XtraCharts.ChartControl
        Me.lblDate = New DevExpress.XtraReports.UI.XRLabel
        Me.lblExamName = New DevExpress.XtraReports.UI.XRLabel
        Me.lblName = New DevExpress.XtraReports.UI.XRLabel
        Me.WinControlContainer1 = New DevExpress.XtraReports.UI.WinControlContainer
        Me.ChartControl1 = New DevExpress.XtraCharts.ChartControl
        Me.Simulated_Results_By_ChapterTableAdapter = New AldaLin.DaltaTia_Sim_DatasetTableAdapters.Simulated_Results_By_ChapterTableAdapter
        Me.GroupHeader1 = New DevExpress.XtraReports.UI.GroupHeaderBand
        Me.GroupFooter1 = New DevExpress.XtraReports.UI.GroupFooterBand
        Me.XrLabel7 = New DevExpress.XtraReports.UI.XRLabel
        CType(Me.SimulatedResultsByChapterBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DaltaTia_Sim_Dataset, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chartScore, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(XyDiagram1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(FullStackedBarSeriesView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(FullStackedBarSeriesLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(FullStackedBarSeriesView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(FullStackedBarSeriesLabel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(FullStackedBarSeriesView3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChartControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(XyDiagram2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(FullStackedBarSeriesView4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(FullStackedBarSeriesLabel3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(FullStackedBarSeriesView5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(FullStackedBarSeriesLabel4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(FullStackedBarSeriesView6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(FullStackedBarSeriesLabel5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(FullStackedBarSeriesView7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'SimulatedResultsByChapterBindingSource
        '
        Me.SimulatedResultsByChapterBindingSource.DataMember = "Simulated_Results_By_Chapter"
        Me.SimulatedResultsByChapterBindingSource.DataSource = Me.DaltaTia_Sim_Dataset
        '
        'DaltaTia_Sim_Dataset
        '
        Me.DaltaTia_Sim_Dataset.DataSetName = "DaltaTia_Sim_Dataset"
        Me.DaltaTia_Sim_Dataset.EnforceConstraints = False
        Me.DaltaTia_Sim_Dataset.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'Detail
        '
        Me.Detail.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.XrLabel4, Me.XrLabel1, Me.XrLabel2})
        Me.Detail.Height = 34
        Me.Detail.KeepTogether = True
        Me.Detail.Name = "Detail"
        '
        'XrLabel4
        '
        Me.XrLabel4.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.XrLabel4.Location = New System.Drawing.Point(41, 8)
        Me.XrLabel4.Name = "XrLabel4"
        Me.XrLabel4.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel4.ParentStyleUsing.UseFont = False
        Me.XrLabel4.Size = New System.Drawing.Size(17, 17)
        Me.XrLabel4.Text = ")"
        '
        'XrLabel1
        '
        Me.XrLabel1.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "ChapterCode", "")})
        Me.XrLabel1.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.XrLabel1.Location = New System.Drawing.Point(8, 8)
        Me.XrLabel1.Name = "XrLabel1"
        Me.XrLabel1.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel1.ParentStyleUsing.UseFont = False
        Me.XrLabel1.Size = New System.Drawing.Size(33, 17)
        Me.XrLabel1.Text = "XrLabel1"
        Me.XrLabel1.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleRight
        '
        'XrLabel2
        '
        Me.XrLabel2.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "ChapterDesc", "")})
        Me.XrLabel2.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.XrLabel2.Location = New System.Drawing.Point(50, 8)
        Me.XrLabel2.Name = "XrLabel2"
        Me.XrLabel2.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel2.ParentStyleUsing.UseFont = False
        Me.XrLabel2.Size = New System.Drawing.Size(692, 17)
        Me.XrLabel2.Text = "XrLabel2"
        Me.XrLabel2.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.XrLabel7, Me.XrLabel5, Me.lblTitle, Me.XrLabel3, Me.lblPassing, Me.lblScore, Me.WinControlContainer2, Me.lblDate, Me.lblExamName, Me.lblName, Me.WinControlContainer1})
        Me.PageHeader.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.PageHeader.Height = 611
        Me.PageHeader.Name = "PageHeader"
        Me.PageHeader.ParentStyleUsing.UseFont = False
        '
        'XrLabel5
        '
        Me.XrLabel5.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.XrLabel5.Location = New System.Drawing.Point(442, 0)
        Me.XrLabel5.Name = "XrLabel5"
        Me.XrLabel5.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel5.ParentStyleUsing.UseFont = False
        Me.XrLabel5.Size = New System.Drawing.Size(317, 23)
        Me.XrLabel5.Text = "MelleVio DaltaTia - Simulated Exam Results"
        '
        'lblTitle
        '
        Me.lblTitle.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.lblTitle.Location = New System.Drawing.Point(8, 25)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblTitle.ParentStyleUsing.UseFont = False
        Me.lblTitle.Size = New System.Drawing.Size(750, 17)
        Me.lblTitle.Text = "XrLabel2"
        Me.lblTitle.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'XrLabel3
        '
        Me.XrLabel3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.XrLabel3.Location = New System.Drawing.Point(8, 583)
        Me.XrLabel3.Name = "XrLabel3"
        Me.XrLabel3.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel3.ParentStyleUsing.UseFont = False
        Me.XrLabel3.Size = New System.Drawing.Size(125, 17)
        Me.XrLabel3.Text = "Category Legend:"
        '
        'lblPassing
        '
        Me.lblPassing.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblPassing.Location = New System.Drawing.Point(383, 58)
        Me.lblPassing.Name = "lblPassing"
        Me.lblPassing.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblPassing.ParentStyleUsing.UseFont = False
        Me.lblPassing.Size = New System.Drawing.Size(375, 16)
        Me.lblPassing.Text = "Passing Score:"
        '
        'lblScore
        '
        Me.lblScore.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblScore.Location = New System.Drawing.Point(383, 42)
        Me.lblScore.Name = "lblScore"
        Me.lblScore.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblScore.ParentStyleUsing.UseFont = False
        Me.lblScore.Size = New System.Drawing.Size(375, 16)
        Me.lblScore.Text = "Your Score:"
        '
        'WinControlContainer2
        '
        Me.WinControlContainer2.Location = New System.Drawing.Point(375, 75)
        Me.WinControlContainer2.Name = "WinControlContainer2"
        Me.WinControlContainer2.Size = New System.Drawing.Size(383, 58)
        Me.WinControlContainer2.WinControl = Me.chartScore
        '
        'chartScore
        '
        Me.chartScore.BorderOptions.Color = System.Drawing.Color.Transparent
        Me.chartScore.DataSource = Me.SimulatedResultsByChapterBindingSource
        XyDiagram1.AxisX.Visible = False
        XyDiagram1.AxisX.Alignment = DevExpress.XtraCharts.AxisAlignment.Zero
        XyDiagram1.AxisX.Tickmarks.MinorVisible = False
        XyDiagram1.AxisX.Range.SideMarginsEnabled = False
        XyDiagram1.AxisX.GridLines.Visible = True
        XyDiagram1.AxisY.Visible = False
        XyDiagram1.AxisY.Alignment = DevExpress.XtraCharts.AxisAlignment.Zero
        XyDiagram1.AxisY.Title.Alignment = System.Drawing.StringAlignment.Near
        XyDiagram1.AxisY.Tickmarks.MinorVisible = False
        XyDiagram1.AxisY.GridSpacing = 0.1
        XyDiagram1.AxisY.GridSpacingAuto = False
        XyDiagram1.AxisY.Range.MinValueSerializable = "0"
        XyDiagram1.AxisY.Range.MaxValueSerializable = "1.02"
        XyDiagram1.AxisY.Range.Auto = False
        XyDiagram1.AxisY.Range.AlwaysShowZeroLevel = False
        XyDiagram1.AxisY.Range.SideMarginsEnabled = True
        XyDiagram1.AxisY.GridLines.Visible = False
        XyDiagram1.Rotated = True
        XyDiagram1.DefaultPane.BackColor = System.Drawing.Color.Transparent
        XyDiagram1.DefaultPane.Shadow.Size = 1
        XyDiagram1.DefaultPane.Shadow.Color = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.chartScore.Diagram = XyDiagram1
        Me.chartScore.FillStyle.FillMode = DevExpress.XtraCharts.FillMode.Gradient
        Me.chartScore.FillStyle.Options = RectangleGradientFillOptions1
        Me.chartScore.Legend.AlignmentVertical = DevExpress.XtraCharts.LegendAlignmentVertical.Center
        Me.chartScore.Legend.Visible = False
        Me.chartScore.Legend.MarkerSize = New System.Drawing.Size(25, 15)
        Me.chartScore.Legend.SpacingVertical = 0
        Me.chartScore.Legend.SpacingHorizontal = 0
        Me.chartScore.Legend.FillStyle.FillMode = DevExpress.XtraCharts.FillMode.Gradient
        Me.chartScore.Legend.FillStyle.Options = RectangleGradientFillOptions2
        Me.chartScore.Legend.BackColor = System.Drawing.Color.White
        Me.chartScore.Legend.Border.Visible = False
        Me.chartScore.Legend.Shadow.Size = 1
        Me.chartScore.Location = New System.Drawing.Point(16, 553)
        Me.chartScore.Name = "chartScore"
        Me.chartScore.PaletteName = "Cram_Palette"
        Me.chartScore.PaletteRepository.Add("Cram_Palette", Palette1)
        Series1.Name = "Correct"
        Series1.Points.AddRange(New DevExpress.XtraCharts.SeriesPoint() {SeriesPoint1})
        FullStackedBarSeriesView1.BarWidth = 0.4
        FullStackedBarSeriesView1.Border.Visible = False
        FullStackedBarSeriesView1.FillStyle.FillMode = DevExpress.XtraCharts.FillMode.Gradient
        RectangleGradientFillOptions3.GradientMode = DevExpress.XtraCharts.RectangleGradientMode.LeftToRight
        RectangleGradientFillOptions3.Color2 = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        FullStackedBarSeriesView1.FillStyle.Options = RectangleGradientFillOptions3
        FullStackedBarSeriesView1.Shadow.Visible = True
        FullStackedBarSeriesView1.Color = System.Drawing.Color.Green
        Series1.View = FullStackedBarSeriesView1
        FullStackedBarSeriesLabel1.HiddenSerializableString = "to be serialized"
        FullStackedBarSeriesLabel1.Text = "<empty>"
        Series1.Label = FullStackedBarSeriesLabel1
        FullStackedBarPointOptions1.HiddenSerializableString = "to be serialized"
        Series1.LegendPointOptions = FullStackedBarPointOptions1
        Series1.SynchronizePointOptions = False
        Series1.PointOptionsTypeName = "FullStackedBarPointOptions"
        Series2.Name = "Not Answered"
        Series2.Points.AddRange(New DevExpress.XtraCharts.SeriesPoint() {SeriesPoint2})
        FullStackedBarSeriesView2.BarWidth = 0.4
        FullStackedBarSeriesView2.Border.Visible = False
        FullStackedBarSeriesView2.FillStyle.FillMode = DevExpress.XtraCharts.FillMode.Gradient
        RectangleGradientFillOptions4.GradientMode = DevExpress.XtraCharts.RectangleGradientMode.LeftToRight
        RectangleGradientFillOptions4.Color2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        FullStackedBarSeriesView2.FillStyle.Options = RectangleGradientFillOptions4
        FullStackedBarSeriesView2.Shadow.Visible = True
        FullStackedBarSeriesView2.Color = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Series2.View = FullStackedBarSeriesView2
        FullStackedBarSeriesLabel2.HiddenSerializableString = "to be serialized"
        FullStackedBarSeriesLabel2.Visible = False
        FullStackedBarSeriesLabel2.Text = "<empty>"
        Series2.Label = FullStackedBarSeriesLabel2
        Series2.PointOptionsTypeName = "FullStackedBarPointOptions"
        Me.chartScore.SeriesSerializable = New DevExpress.XtraCharts.Series() {Series1, Series2}
        Me.chartScore.SeriesTemplate.View = FullStackedBarSeriesView3
        Me.chartScore.SeriesTemplate.PointOptionsTypeName = "FullStackedBarPointOptions"
        Me.chartScore.Size = New System.Drawing.Size(368, 56)
        Me.chartScore.TabIndex = 96
        '
        'lblDate
        '
        Me.lblDate.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.lblDate.Location = New System.Drawing.Point(8, 92)
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblDate.ParentStyleUsing.UseFont = False
        Me.lblDate.Size = New System.Drawing.Size(308, 23)
        Me.lblDate.Text = "date"
        '
        'lblExamName
        '
        Me.lblExamName.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.lblExamName.Location = New System.Drawing.Point(8, 67)
        Me.lblExamName.Name = "lblExamName"
        Me.lblExamName.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblExamName.ParentStyleUsing.UseFont = False
        Me.lblExamName.Size = New System.Drawing.Size(308, 23)
        Me.lblExamName.Text = "Simulated Exam Number 2"
        '
        'lblName
        '
        Me.lblName.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.lblName.Location = New System.Drawing.Point(8, 42)
        Me.lblName.Name = "lblName"
        Me.lblName.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblName.ParentStyleUsing.UseFont = False
        Me.lblName.Size = New System.Drawing.Size(367, 23)
        Me.lblName.Text = "lblName"
        '
        'WinControlContainer1
        '
        Me.WinControlContainer1.Location = New System.Drawing.Point(8, 158)
        Me.WinControlContainer1.Name = "WinControlContainer1"
        Me.WinControlContainer1.Size = New System.Drawing.Size(742, 417)
        Me.WinControlContainer1.WinControl = Me.ChartControl1
        '
        'ChartControl1
        '
        Me.ChartControl1.DataAdapter = Me.Simulated_Results_By_ChapterTableAdapter
        Me.ChartControl1.DataSource = Me.SimulatedResultsByChapterBindingSource
        XyDiagram2.AxisX.InterlacedFillStyle.FillMode = DevExpress.XtraCharts.FillMode.Gradient
        XyDiagram2.AxisX.InterlacedFillStyle.Options = RectangleGradientFillOptions5
        XyDiagram2.AxisX.Interlaced = True
        XyDiagram2.AxisX.Range.SideMarginsEnabled = True
        XyDiagram2.AxisY.Visible = False
        ConstantLine1.AxisValueSerializable = "1"
        ConstantLine1.Visible = False
        ConstantLine1.Name = "ConstantLine1"
        XyDiagram2.AxisY.ConstantLines.AddRange(New DevExpress.XtraCharts.ConstantLine() {ConstantLine1})
        XyDiagram2.AxisY.Tickmarks.Length = 3
        XyDiagram2.AxisY.Range.MinValueSerializable = "0"
        XyDiagram2.AxisY.Range.MaxValueSerializable = "1"
        XyDiagram2.AxisY.Range.Auto = False
        XyDiagram2.AxisY.Range.AlwaysShowZeroLevel = False
        XyDiagram2.AxisY.Range.SideMarginsEnabled = False
        XyDiagram2.AxisY.NumericOptions.Format = DevExpress.XtraCharts.NumericFormat.Percent
        XyDiagram2.AxisY.NumericOptions.Precision = 0
        XyDiagram2.Rotated = True
        XyDiagram2.DefaultPane.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ChartControl1.Diagram = XyDiagram2
        Me.ChartControl1.Location = New System.Drawing.Point(12, 53)
        Me.ChartControl1.Name = "ChartControl1"
        Me.ChartControl1.PaletteName = "CramPallet"
        Me.ChartControl1.PaletteRepository.Add("CramPallet", Palette2)
        Me.ChartControl1.PaletteRepository.Add("Palette 1", Palette3)
        Series3.Name = "Correct"
        Series3.DataSource = Me.SimulatedResultsByChapterBindingSource
        Series3.ArgumentDataMember = "ChapterCode"
        FullStackedBarSeriesView4.FillStyle.FillMode = DevExpress.XtraCharts.FillMode.Gradient
        RectangleGradientFillOptions6.GradientMode = DevExpress.XtraCharts.RectangleGradientMode.LeftToRight
        RectangleGradientFillOptions6.Color2 = System.Drawing.Color.White
        FullStackedBarSeriesView4.FillStyle.Options = RectangleGradientFillOptions6
        Series3.View = FullStackedBarSeriesView4
        Series3.ValueDataMembersSerializable = "Correct"
        FullStackedBarSeriesLabel3.HiddenSerializableString = "to be serialized"
        FullStackedBarSeriesLabel3.Visible = False
        FullStackedBarSeriesLabel3.Font = New System.Drawing.Font("Arial", 8.0!)
        FullStackedBarSeriesLabel3.Border.Visible = False
        Series3.Label = FullStackedBarSeriesLabel3
        Series3.PointOptionsTypeName = "FullStackedBarPointOptions"
        Series4.Name = "Wrong"
        Series4.DataSource = Me.SimulatedResultsByChapterBindingSource
        Series4.ArgumentDataMember = "ChapterCode"
        FullStackedBarSeriesView5.FillStyle.FillMode = DevExpress.XtraCharts.FillMode.Gradient
        RectangleGradientFillOptions7.GradientMode = DevExpress.XtraCharts.RectangleGradientMode.LeftToRight
        RectangleGradientFillOptions7.Color2 = System.Drawing.Color.White
        FullStackedBarSeriesView5.FillStyle.Options = RectangleGradientFillOptions7
        FullStackedBarSeriesView5.Shadow.Size = 1
        Series4.View = FullStackedBarSeriesView5
        Series4.ValueDataMembersSerializable = "Wrong"
        FullStackedBarSeriesLabel4.HiddenSerializableString = "to be serialized"
        FullStackedBarSeriesLabel4.Visible = False
        FullStackedBarSeriesLabel4.Border.Visible = False
        Series4.Label = FullStackedBarSeriesLabel4
        Series4.PointOptionsTypeName = "FullStackedBarPointOptions"
        Series5.Name = "Not Answered"
        Series5.DataSource = Me.SimulatedResultsByChapterBindingSource
        Series5.ArgumentDataMember = "ChapterCode"
        FullStackedBarSeriesView6.FillStyle.FillMode = DevExpress.XtraCharts.FillMode.Gradient
        RectangleGradientFillOptions8.GradientMode = DevExpress.XtraCharts.RectangleGradientMode.LeftToRight
        RectangleGradientFillOptions8.Color2 = System.Drawing.Color.White
        FullStackedBarSeriesView6.FillStyle.Options = RectangleGradientFillOptions8
        FullStackedBarSeriesView6.Shadow.Size = 1
        Series5.View = FullStackedBarSeriesView6
        Series5.ValueDataMembersSerializable = "NotAnswered"
        FullStackedBarSeriesLabel5.HiddenSerializableString = "to be serialized"
        FullStackedBarSeriesLabel5.Visible = False
        FullStackedBarSeriesLabel5.Border.Visible = False
        Series5.Label = FullStackedBarSeriesLabel5
        Series5.PointOptionsTypeName = "FullStackedBarPointOptions"
        Me.ChartControl1.SeriesSerializable = New DevExpress.XtraCharts.Series() {Series3, Series4, Series5}
        Me.ChartControl1.SeriesTemplate.View = FullStackedBarSeriesView7
        Me.ChartControl1.SeriesTemplate.PointOptionsTypeName = "FullStackedBarPointOptions"
        Me.ChartControl1.Size = New System.Drawing.Size(712, 400)
        Me.ChartControl1.TabIndex = 104
        ChartTitle1.Dock = DevExpress.XtraCharts.ChartTitleDockStyle.Left
        ChartTitle1.Font = New System.Drawing.Font("Tahoma", 11.0!)
        ChartTitle1.Text = "Category"
        ChartTitle1.TextColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ChartControl1.Titles.AddRange(New DevExpress.XtraCharts.ChartTitle() {ChartTitle1})
        '
        'Simulated_Results_By_ChapterTableAdapter
        '
        Me.Simulated_Results_By_ChapterTableAdapter.ClearBeforeFill = True
        '
        'GroupHeader1
        '
        Me.GroupHeader1.GroupFields.AddRange(New DevExpress.XtraReports.UI.GroupField() {New DevExpress.XtraReports.UI.GroupField("ChapterCode", DevExpress.XtraReports.UI.XRColumnSortOrder.Ascending)})
        Me.GroupHeader1.Height = 0
        Me.GroupHeader1.KeepTogether = True
        Me.GroupHeader1.Name = "GroupHeader1"
        '
        'GroupFooter1
        '
        Me.GroupFooter1.Height = 0
        Me.GroupFooter1.KeepTogether = True
        Me.GroupFooter1.Name = "GroupFooter1"
        '
        'XrLabel7
        '
        Me.XrLabel7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.XrLabel7.Location = New System.Drawing.Point(8, 133)
        Me.XrLabel7.Name = "XrLabel7"
        Me.XrLabel7.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel7.ParentStyleUsing.UseFont = False
        Me.XrLabel7.Size = New System.Drawing.Size(267, 17)
        Me.XrLabel7.Text = "Category Overall Percentage"
        '
        'XtraReport1
        '
        Me.Bands.AddRange(New DevExpress.XtraReports.UI.Band() {Me.Detail, Me.PageHeader, Me.GroupHeader1, Me.GroupFooter1})
        Me.DataAdapter = Me.Simulated_Results_By_ChapterTableAdapter
        Me.DataSource = Me.SimulatedResultsByChapterBindingSource
        Me.Margins = New System.Drawing.Printing.Margins(50, 40, 29, 50)
        CType(Me.SimulatedResultsByChapterBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DaltaTia_Sim_Dataset, System.ComponentModel.ISupportInitialize).EndInit()
        CType(XyDiagram1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(FullStackedBarSeriesView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(FullStackedBarSeriesLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(FullStackedBarSeriesView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(FullStackedBarSeriesLabel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(FullStackedBarSeriesView3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chartScore, System.ComponentModel.ISupportInitialize).EndInit()
        CType(XyDiagram2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(FullStackedBarSeriesView4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(FullStackedBarSeriesLabel3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(FullStackedBarSeriesView5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(FullStackedBarSeriesLabel4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(FullStackedBarSeriesView6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(FullStackedBarSeriesLabel5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(FullStackedBarSeriesView7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChartControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    Friend WithEvents Detail As DevExpress.XtraReports.UI.DetailBand
    Friend WithEvents PageHeader As DevExpress.XtraReports.UI.PageHeaderBand
    Friend WithEvents WinControlContainer1 As DevExpress.XtraReports.UI.WinControlContainer
    Friend WithEvents ChartControl1 As DevExpress.XtraCharts.ChartControl
    ''' <summary>
    ''' The report and ChartControl1 both use this adapter as their DataAdapter; the rows they show
    ''' come from the Fill call at the end of BeforePrint.
    ''' </summary>
    Friend WithEvents Simulated_Results_By_ChapterTableAdapter As AldaLin.DaltaTia_Sim_DatasetTableAdapters.Simulated_Results_By_ChapterTableAdapter
    ''' <summary>
    ''' Points at the Simulated_Results_By_Chapter table of DaltaTia_Sim_Dataset. The report, the
    ''' detail labels and both charts read rows through this one binding source.
    ''' </summary>
    Friend WithEvents SimulatedResultsByChapterBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents DaltaTia_Sim_Dataset As AldaLin.DaltaTia_Sim_Dataset
    Friend WithEvents lblDate As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents lblExamName As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents lblName As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents WinControlContainer2 As DevExpress.XtraReports.UI.WinControlContainer
    ''' <summary>
    ''' A rotated full-stacked bar with series 0 "Correct" and series 1 "Not Answered". BeforePrint
    ''' reaches these series by index, so changing their order in SeriesSerializable would swap what
    ''' gets drawn.
    ''' </summary>
    Friend WithEvents chartScore As DevExpress.XtraCharts.ChartControl
    Friend WithEvents lblScore As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel2 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel1 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents GroupHeader1 As DevExpress.XtraReports.UI.GroupHeaderBand
    Friend WithEvents lblPassing As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents GroupFooter1 As DevExpress.XtraReports.UI.GroupFooterBand
    Friend WithEvents XrLabel3 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel4 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents lblTitle As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel5 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel7 As DevExpress.XtraReports.UI.XRLabel

    ''' <summary>
    ''' Runs before the report renders, so every label and data source set here is in place for
    ''' the first page.
    ''' </summary>
    Private Sub XtraReport1_BeforePrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles Me.BeforePrint

        ' The printed date is the time of printing, not the TestDate of the attempt.
        Dim dtmDateTime As Date = System.DateTime.Now()
        ' The passing score is read as a scalar from Qe_Exam and stored as Int16, the same type as
        ' the user's score it is compared with below.
        Dim intPassScore As Int16 = DaltaTia.QueryFunctionInt32("SELECT Qe_Simulated_PassScore FROM Qe_Exam", AldaLin.DaltaTia.APP_CONNECTION_STRING, "Scalar")
        ' Ordering by TestDate descending puts this user's latest attempt for the product
        ' first. The value is narrowed to Int16.
        Dim intScore As Int16 = DaltaTia.QueryFunctionInt32("SELECT CatScore FROM Simulated_Pass_History WHERE User_ID=" & DaltaTia.intCurrentUserID & " AND ProductID='" & DaltaTia.APP_PRODUCT_ID & "' ORDER BY TestDate DESC", DaltaTia.APP_DALTATIA_STRING, "Scalar")

        ' A score equal to the passing score counts as a pass and prints green, e.g. 70
        ' against 70.
        If (intScore < intPassScore) Then
            ' Any score below the pass mark prints red, e.g. 65 against 70.
            lblScore.ForeColor = Color.Red
        Else
            lblScore.ForeColor = Color.Green
        End If

        ' Both values print with a percent sign, so they are shown as percentages of 100.
        lblScore.text = "Your Score: " & intScore.ToString & "%"
        lblPassing.text = "Passing Score: " & intPassScore.ToString & "%"

        ' Called with "Simulated" before the Fill below.
        DaltaTia.GradeByChapter("Simulated")

        Dim strSquery As String = "SELECT User_FirstName,User_LastName FROM User_RegData WHERE User_ID=" & DaltaTia.intCurrentUserID
        Dim objReader As IDataReader = AldaLin.DaltaTia.GetReader(AldaLin.DaltaTia.APP_DALTATIA_STRING, strSquery)
        ' Moves the reader to its first row. Both name fields are read from that row before the
        ' reader is closed.
        objReader.Read()

        lblTitle.text = DaltaTia.APP_EXAM_DESCRIPTION
        lblName.text = "User Name: " & CStr(objReader("User_FirstName")) & " " & CStr(objReader("User_LastName"))
        lblExamName.text = "Simulated Exam Number " & DaltaTia.intCurrentSim.ToString
        ' The date is concatenated into the string, so it prints in the current culture's default
        ' date-and-time format.
        lblDate.text = "Date Taken: " & dtmDateTime
        objReader.Close()

        ' Clearing first removes the designer point of 10, so the "Correct" series holds only
        ' this score.
        chartScore.Series(0).Points().Clear()
        ' Uses the same "Pass 1" argument as the other series, so both values stack on a single
        ' bar.
        chartScore.Series(0).Points().Add(New SeriesPoint("Pass 1", intScore))
        chartScore.Series(0).Label.Text = CStr(intScore) & "%"
        chartScore.Series(1).Points().Clear()
        ' The two values add up to 100, so the full-stacked bar splits in proportion. For example,
        ' a score of 72 gives Correct 72 and Not Answered 28.
        chartScore.Series(1).Points().Add(New SeriesPoint("Pass 1", 100 - intScore))

        ' Fill runs after GradeByChapter, so the per-chapter rows bound to the detail band and
        ' both charts are read only once that call has returned. ClearBeforeFill drops rows
        ' left from an earlier print.
        Me.Simulated_Results_By_ChapterTableAdapter.Fill(Me.DaltaTia_Sim_Dataset.Simulated_Results_By_Chapter)

    End Sub

End Class
