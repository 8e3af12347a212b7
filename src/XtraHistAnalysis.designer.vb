<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class XtraHistAnalysis
    Inherits DevExpress.XtraReports.UI.XtraReport

    'Required by the Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim XyDiagram1 As DevExpress.XtraCharts.XYDiagram = New DevExpress.XtraCharts.XYDiagram()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(XtraHistAnalysis))
        Dim RectangleGradientFillOptions1 As DevExpress.XtraCharts.RectangleGradientFillOptions = New DevExpress.XtraCharts.RectangleGradientFillOptions()
        Dim RectangleGradientFillOptions2 As DevExpress.XtraCharts.RectangleGradientFillOptions = New DevExpress.XtraCharts.RectangleGradientFillOptions()
        Dim PaletteEntry1 As DevExpress.XtraCharts.PaletteEntry = New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(37, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(37, Byte), Integer)))
        Dim PaletteEntry2 As DevExpress.XtraCharts.PaletteEntry = New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.Red, System.Drawing.Color.Red)
        Dim PaletteEntry3 As DevExpress.XtraCharts.PaletteEntry = New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.Silver, System.Drawing.Color.Silver)
        Dim Palette1 As DevExpress.XtraCharts.Palette = New DevExpress.XtraCharts.Palette("Cram_Palette", DevExpress.XtraCharts.PaletteScaleMode.Repeat, New DevExpress.XtraCharts.PaletteEntry() {PaletteEntry1, PaletteEntry2, PaletteEntry3})
        Dim Series1 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series()
        Dim SeriesPoint1 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint(CType("Pass 3", Object), New Object() {CType(95, Object)})
        Dim FullStackedBarSeriesView1 As DevExpress.XtraCharts.FullStackedBarSeriesView = New DevExpress.XtraCharts.FullStackedBarSeriesView()
        Dim RectangleGradientFillOptions3 As DevExpress.XtraCharts.RectangleGradientFillOptions = New DevExpress.XtraCharts.RectangleGradientFillOptions()
        Dim FullStackedBarSeriesLabel1 As DevExpress.XtraCharts.FullStackedBarSeriesLabel = New DevExpress.XtraCharts.FullStackedBarSeriesLabel()
        Dim FullStackedBarPointOptions1 As DevExpress.XtraCharts.FullStackedBarPointOptions = New DevExpress.XtraCharts.FullStackedBarPointOptions()
        Dim Series2 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series()
        Dim SeriesPoint2 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint(CType("Pass 3", Object), New Object() {CType(5, Object)})
        Dim FullStackedBarSeriesView2 As DevExpress.XtraCharts.FullStackedBarSeriesView = New DevExpress.XtraCharts.FullStackedBarSeriesView()
        Dim RectangleGradientFillOptions4 As DevExpress.XtraCharts.RectangleGradientFillOptions = New DevExpress.XtraCharts.RectangleGradientFillOptions()
        Dim FullStackedBarSeriesLabel2 As DevExpress.XtraCharts.FullStackedBarSeriesLabel = New DevExpress.XtraCharts.FullStackedBarSeriesLabel()
        Dim Series3 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series()
        Dim SeriesPoint3 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint(CType("Pass 2", Object), New Object() {CType(85, Object)})
        Dim FullStackedBarSeriesView3 As DevExpress.XtraCharts.FullStackedBarSeriesView = New DevExpress.XtraCharts.FullStackedBarSeriesView()
        Dim RectangleGradientFillOptions5 As DevExpress.XtraCharts.RectangleGradientFillOptions = New DevExpress.XtraCharts.RectangleGradientFillOptions()
        Dim FullStackedBarSeriesLabel3 As DevExpress.XtraCharts.FullStackedBarSeriesLabel = New DevExpress.XtraCharts.FullStackedBarSeriesLabel()
        Dim FullStackedBarPointOptions2 As DevExpress.XtraCharts.FullStackedBarPointOptions = New DevExpress.XtraCharts.FullStackedBarPointOptions()
        Dim Series4 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series()
        Dim SeriesPoint4 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint(CType("Pass 2", Object), New Object() {CType(15, Object)})
        Dim FullStackedBarSeriesView4 As DevExpress.XtraCharts.FullStackedBarSeriesView = New DevExpress.XtraCharts.FullStackedBarSeriesView()
        Dim RectangleGradientFillOptions6 As DevExpress.XtraCharts.RectangleGradientFillOptions = New DevExpress.XtraCharts.RectangleGradientFillOptions()
        Dim FullStackedBarSeriesLabel4 As DevExpress.XtraCharts.FullStackedBarSeriesLabel = New DevExpress.XtraCharts.FullStackedBarSeriesLabel()
        Dim Series5 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series()
        Dim SeriesPoint5 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint(CType("Pass 1", Object), New Object() {CType(75, Object)})
        Dim FullStackedBarSeriesView5 As DevExpress.XtraCharts.FullStackedBarSeriesView = New DevExpress.XtraCharts.FullStackedBarSeriesView()
        Dim RectangleGradientFillOptions7 As DevExpress.XtraCharts.RectangleGradientFillOptions = New DevExpress.XtraCharts.RectangleGradientFillOptions()
        Dim FullStackedBarSeriesLabel5 As DevExpress.XtraCharts.FullStackedBarSeriesLabel = New DevExpress.XtraCharts.FullStackedBarSeriesLabel()
        Dim FullStackedBarPointOptions3 As DevExpress.XtraCharts.FullStackedBarPointOptions = New DevExpress.XtraCharts.FullStackedBarPointOptions()
        Dim Series6 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series()
        Dim SeriesPoint6 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint(CType("Pass 1", Object), New Object() {CType(25, Object)})
        Dim FullStackedBarSeriesView6 As DevExpress.XtraCharts.FullStackedBarSeriesView = New DevExpress.XtraCharts.FullStackedBarSeriesView()
        Dim RectangleGradientFillOptions8 As DevExpress.XtraCharts.RectangleGradientFillOptions = New DevExpress.XtraCharts.RectangleGradientFillOptions()
        Dim FullStackedBarSeriesLabel6 As DevExpress.XtraCharts.FullStackedBarSeriesLabel = New DevExpress.XtraCharts.FullStackedBarSeriesLabel()
        Dim FullStackedBarSeriesView7 As DevExpress.XtraCharts.FullStackedBarSeriesView = New DevExpress.XtraCharts.FullStackedBarSeriesView()
        Dim XyDiagram2 As DevExpress.XtraCharts.XYDiagram = New DevExpress.XtraCharts.XYDiagram()
        Dim PaletteEntry4 As DevExpress.XtraCharts.PaletteEntry = New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(37, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(37, Byte), Integer)))
        Dim PaletteEntry5 As DevExpress.XtraCharts.PaletteEntry = New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.Red, System.Drawing.Color.Red)
        Dim PaletteEntry6 As DevExpress.XtraCharts.PaletteEntry = New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.Silver, System.Drawing.Color.Silver)
        Dim Palette2 As DevExpress.XtraCharts.Palette = New DevExpress.XtraCharts.Palette("Palette 1", DevExpress.XtraCharts.PaletteScaleMode.Repeat, New DevExpress.XtraCharts.PaletteEntry() {PaletteEntry4, PaletteEntry5, PaletteEntry6})
        Dim Series7 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series()
        Dim FullStackedBarSeriesView8 As DevExpress.XtraCharts.FullStackedBarSeriesView = New DevExpress.XtraCharts.FullStackedBarSeriesView()
        Dim RectangleGradientFillOptions9 As DevExpress.XtraCharts.RectangleGradientFillOptions = New DevExpress.XtraCharts.RectangleGradientFillOptions()
        Dim FullStackedBarSeriesLabel7 As DevExpress.XtraCharts.FullStackedBarSeriesLabel = New DevExpress.XtraCharts.FullStackedBarSeriesLabel()
        Dim FullStackedBarPointOptions4 As DevExpress.XtraCharts.FullStackedBarPointOptions = New DevExpress.XtraCharts.FullStackedBarPointOptions()
        Dim Series8 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series()
        Dim FullStackedBarSeriesView9 As DevExpress.XtraCharts.FullStackedBarSeriesView = New DevExpress.XtraCharts.FullStackedBarSeriesView()
        Dim RectangleGradientFillOptions10 As DevExpress.XtraCharts.RectangleGradientFillOptions = New DevExpress.XtraCharts.RectangleGradientFillOptions()
        Dim FullStackedBarSeriesLabel8 As DevExpress.XtraCharts.FullStackedBarSeriesLabel = New DevExpress.XtraCharts.FullStackedBarSeriesLabel()
        Dim Series9 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series()
        Dim FullStackedBarSeriesView10 As DevExpress.XtraCharts.FullStackedBarSeriesView = New DevExpress.XtraCharts.FullStackedBarSeriesView()
        Dim RectangleGradientFillOptions11 As DevExpress.XtraCharts.RectangleGradientFillOptions = New DevExpress.XtraCharts.RectangleGradientFillOptions()
        Dim FullStackedBarSeriesLabel9 As DevExpress.XtraCharts.FullStackedBarSeriesLabel = New DevExpress.XtraCharts.FullStackedBarSeriesLabel()
        Dim FullStackedBarSeriesView11 As DevExpress.XtraCharts.FullStackedBarSeriesView = New DevExpress.XtraCharts.FullStackedBarSeriesView()
        Dim ChartTitle1 As DevExpress.XtraCharts.ChartTitle = New DevExpress.XtraCharts.ChartTitle()
        Dim ChartTitle2 As DevExpress.XtraCharts.ChartTitle = New DevExpress.XtraCharts.ChartTitle()
        Dim XyDiagram3 As DevExpress.XtraCharts.XYDiagram = New DevExpress.XtraCharts.XYDiagram()
        Dim RectangleGradientFillOptions12 As DevExpress.XtraCharts.RectangleGradientFillOptions = New DevExpress.XtraCharts.RectangleGradientFillOptions()
        Dim RectangleGradientFillOptions13 As DevExpress.XtraCharts.RectangleGradientFillOptions = New DevExpress.XtraCharts.RectangleGradientFillOptions()
        Dim PaletteEntry7 As DevExpress.XtraCharts.PaletteEntry = New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(37, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(37, Byte), Integer)))
        Dim PaletteEntry8 As DevExpress.XtraCharts.PaletteEntry = New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(89, Byte), Integer), CType(CType(89, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(89, Byte), Integer), CType(CType(89, Byte), Integer)))
        Dim PaletteEntry9 As DevExpress.XtraCharts.PaletteEntry = New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.Silver, System.Drawing.Color.Silver)
        Dim Palette3 As DevExpress.XtraCharts.Palette = New DevExpress.XtraCharts.Palette("Cram_Palette", DevExpress.XtraCharts.PaletteScaleMode.Repeat, New DevExpress.XtraCharts.PaletteEntry() {PaletteEntry7, PaletteEntry8, PaletteEntry9})
        Dim Series10 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series()
        Dim SeriesPoint7 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint(CType("Pass 3", Object), New Object() {CType(95, Object)})
        Dim FullStackedBarSeriesView12 As DevExpress.XtraCharts.FullStackedBarSeriesView = New DevExpress.XtraCharts.FullStackedBarSeriesView()
        Dim RectangleGradientFillOptions14 As DevExpress.XtraCharts.RectangleGradientFillOptions = New DevExpress.XtraCharts.RectangleGradientFillOptions()
        Dim FullStackedBarSeriesLabel10 As DevExpress.XtraCharts.FullStackedBarSeriesLabel = New DevExpress.XtraCharts.FullStackedBarSeriesLabel()
        Dim FullStackedBarPointOptions5 As DevExpress.XtraCharts.FullStackedBarPointOptions = New DevExpress.XtraCharts.FullStackedBarPointOptions()
        Dim Series11 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series()
        Dim SeriesPoint8 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint(CType("Pass 3", Object), New Object() {CType(5, Object)})
        Dim FullStackedBarSeriesView13 As DevExpress.XtraCharts.FullStackedBarSeriesView = New DevExpress.XtraCharts.FullStackedBarSeriesView()
        Dim RectangleGradientFillOptions15 As DevExpress.XtraCharts.RectangleGradientFillOptions = New DevExpress.XtraCharts.RectangleGradientFillOptions()
        Dim FullStackedBarSeriesLabel11 As DevExpress.XtraCharts.FullStackedBarSeriesLabel = New DevExpress.XtraCharts.FullStackedBarSeriesLabel()
        Dim Series12 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series()
        Dim SeriesPoint9 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint(CType("Pass 2", Object), New Object() {CType(85, Object)})
        Dim FullStackedBarSeriesView14 As DevExpress.XtraCharts.FullStackedBarSeriesView = New DevExpress.XtraCharts.FullStackedBarSeriesView()
        Dim RectangleGradientFillOptions16 As DevExpress.XtraCharts.RectangleGradientFillOptions = New DevExpress.XtraCharts.RectangleGradientFillOptions()
        Dim FullStackedBarSeriesLabel12 As DevExpress.XtraCharts.FullStackedBarSeriesLabel = New DevExpress.XtraCharts.FullStackedBarSeriesLabel()
        Dim FullStackedBarPointOptions6 As DevExpress.XtraCharts.FullStackedBarPointOptions = New DevExpress.XtraCharts.FullStackedBarPointOptions()
        Dim Series13 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series()
        Dim SeriesPoint10 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint(CType("Pass 2", Object), New Object() {CType(15, Object)})
        Dim FullStackedBarSeriesView15 As DevExpress.XtraCharts.FullStackedBarSeriesView = New DevExpress.XtraCharts.FullStackedBarSeriesView()
        Dim RectangleGradientFillOptions17 As DevExpress.XtraCharts.RectangleGradientFillOptions = New DevExpress.XtraCharts.RectangleGradientFillOptions()
        Dim FullStackedBarSeriesLabel13 As DevExpress.XtraCharts.FullStackedBarSeriesLabel = New DevExpress.XtraCharts.FullStackedBarSeriesLabel()
        Dim Series14 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series()
        Dim SeriesPoint11 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint(CType("Pass 1", Object), New Object() {CType(75, Object)})
        Dim FullStackedBarSeriesView16 As DevExpress.XtraCharts.FullStackedBarSeriesView = New DevExpress.XtraCharts.FullStackedBarSeriesView()
        Dim RectangleGradientFillOptions18 As DevExpress.XtraCharts.RectangleGradientFillOptions = New DevExpress.XtraCharts.RectangleGradientFillOptions()
        Dim FullStackedBarSeriesLabel14 As DevExpress.XtraCharts.FullStackedBarSeriesLabel = New DevExpress.XtraCharts.FullStackedBarSeriesLabel()
        Dim FullStackedBarPointOptions7 As DevExpress.XtraCharts.FullStackedBarPointOptions = New DevExpress.XtraCharts.FullStackedBarPointOptions()
        Dim Series15 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series()
        Dim SeriesPoint12 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint(CType("Pass 1", Object), New Object() {CType(25, Object)})
        Dim FullStackedBarSeriesView17 As DevExpress.XtraCharts.FullStackedBarSeriesView = New DevExpress.XtraCharts.FullStackedBarSeriesView()
        Dim RectangleGradientFillOptions19 As DevExpress.XtraCharts.RectangleGradientFillOptions = New DevExpress.XtraCharts.RectangleGradientFillOptions()
        Dim FullStackedBarSeriesLabel15 As DevExpress.XtraCharts.FullStackedBarSeriesLabel = New DevExpress.XtraCharts.FullStackedBarSeriesLabel()
        Dim FullStackedBarSeriesView18 As DevExpress.XtraCharts.FullStackedBarSeriesView = New DevExpress.XtraCharts.FullStackedBarSeriesView()
        Dim XyDiagram4 As DevExpress.XtraCharts.XYDiagram = New DevExpress.XtraCharts.XYDiagram()
        Dim RectangleGradientFillOptions20 As DevExpress.XtraCharts.RectangleGradientFillOptions = New DevExpress.XtraCharts.RectangleGradientFillOptions()
        Dim RectangleGradientFillOptions21 As DevExpress.XtraCharts.RectangleGradientFillOptions = New DevExpress.XtraCharts.RectangleGradientFillOptions()
        Dim PaletteEntry10 As DevExpress.XtraCharts.PaletteEntry = New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(37, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(37, Byte), Integer)))
        Dim PaletteEntry11 As DevExpress.XtraCharts.PaletteEntry = New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(89, Byte), Integer), CType(CType(89, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(89, Byte), Integer), CType(CType(89, Byte), Integer)))
        Dim PaletteEntry12 As DevExpress.XtraCharts.PaletteEntry = New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.Silver, System.Drawing.Color.Silver)
        Dim Palette4 As DevExpress.XtraCharts.Palette = New DevExpress.XtraCharts.Palette("Cram_Palette", DevExpress.XtraCharts.PaletteScaleMode.Repeat, New DevExpress.XtraCharts.PaletteEntry() {PaletteEntry10, PaletteEntry11, PaletteEntry12})
        Dim Series16 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series()
        Dim SeriesPoint13 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint(CType("Pass 3", Object), New Object() {CType(95, Object)})
        Dim FullStackedBarSeriesView19 As DevExpress.XtraCharts.FullStackedBarSeriesView = New DevExpress.XtraCharts.FullStackedBarSeriesView()
        Dim RectangleGradientFillOptions22 As DevExpress.XtraCharts.RectangleGradientFillOptions = New DevExpress.XtraCharts.RectangleGradientFillOptions()
        Dim FullStackedBarSeriesLabel16 As DevExpress.XtraCharts.FullStackedBarSeriesLabel = New DevExpress.XtraCharts.FullStackedBarSeriesLabel()
        Dim FullStackedBarPointOptions8 As DevExpress.XtraCharts.FullStackedBarPointOptions = New DevExpress.XtraCharts.FullStackedBarPointOptions()
        Dim Series17 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series()
        Dim SeriesPoint14 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint(CType("Pass 3", Object), New Object() {CType(5, Object)})
        Dim FullStackedBarSeriesView20 As DevExpress.XtraCharts.FullStackedBarSeriesView = New DevExpress.XtraCharts.FullStackedBarSeriesView()
        Dim RectangleGradientFillOptions23 As DevExpress.XtraCharts.RectangleGradientFillOptions = New DevExpress.XtraCharts.RectangleGradientFillOptions()
        Dim FullStackedBarSeriesLabel17 As DevExpress.XtraCharts.FullStackedBarSeriesLabel = New DevExpress.XtraCharts.FullStackedBarSeriesLabel()
        Dim Series18 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series()
        Dim SeriesPoint15 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint(CType("Pass 2", Object), New Object() {CType(85, Object)})
        Dim FullStackedBarSeriesView21 As DevExpress.XtraCharts.FullStackedBarSeriesView = New DevExpress.XtraCharts.FullStackedBarSeriesView()
        Dim RectangleGradientFillOptions24 As DevExpress.XtraCharts.RectangleGradientFillOptions = New DevExpress.XtraCharts.RectangleGradientFillOptions()
        Dim FullStackedBarSeriesLabel18 As DevExpress.XtraCharts.FullStackedBarSeriesLabel = New DevExpress.XtraCharts.FullStackedBarSeriesLabel()
        Dim FullStackedBarPointOptions9 As DevExpress.XtraCharts.FullStackedBarPointOptions = New DevExpress.XtraCharts.FullStackedBarPointOptions()
        Dim FullStackedBarSeriesView22 As DevExpress.XtraCharts.FullStackedBarSeriesView = New DevExpress.XtraCharts.FullStackedBarSeriesView()
        Me.BindingSource1 = New System.Windows.Forms.BindingSource(Me.components)
        Me.DaltaTiaDataSet_HistAnal1 = New AldaLin.DaltaTiaDataSet_HistAnal()
        Me.Detail = New DevExpress.XtraReports.UI.DetailBand()
        Me.XrLabel4 = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel1 = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel2 = New DevExpress.XtraReports.UI.XRLabel()
        Me.WinControlContainer20 = New DevExpress.XtraReports.UI.WinControlContainer()
        Me.PanelControl2 = New DevExpress.XtraEditors.PanelControl()
        Me.WinControlContainer24 = New DevExpress.XtraReports.UI.WinControlContainer()
        Me.lblNumberUnanswered = New DevExpress.XtraEditors.LabelControl()
        Me.XrLabel6 = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLine1 = New DevExpress.XtraReports.UI.XRLine()
        Me.WinControlContainer4 = New DevExpress.XtraReports.UI.WinControlContainer()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.WinControlContainer19 = New DevExpress.XtraReports.UI.WinControlContainer()
        Me.lblPercentIncorrect = New DevExpress.XtraEditors.LabelControl()
        Me.WinControlContainer18 = New DevExpress.XtraReports.UI.WinControlContainer()
        Me.lblPercentUnanswered = New DevExpress.XtraEditors.LabelControl()
        Me.WinControlContainer17 = New DevExpress.XtraReports.UI.WinControlContainer()
        Me.lblTotalNumber = New DevExpress.XtraEditors.LabelControl()
        Me.WinControlContainer16 = New DevExpress.XtraReports.UI.WinControlContainer()
        Me.lblPercentCorrect = New DevExpress.XtraEditors.LabelControl()
        Me.WinControlContainer15 = New DevExpress.XtraReports.UI.WinControlContainer()
        Me.lblNumberIncorrect = New DevExpress.XtraEditors.LabelControl()
        Me.WinControlContainer13 = New DevExpress.XtraReports.UI.WinControlContainer()
        Me.lblCurrentPass = New DevExpress.XtraEditors.LabelControl()
        Me.WinControlContainer3 = New DevExpress.XtraReports.UI.WinControlContainer()
        Me.lblNumberCorrect = New DevExpress.XtraEditors.LabelControl()
        Me.WinControlContainer12 = New DevExpress.XtraReports.UI.WinControlContainer()
        Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl()
        Me.WinControlContainer11 = New DevExpress.XtraReports.UI.WinControlContainer()
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl()
        Me.WinControlContainer10 = New DevExpress.XtraReports.UI.WinControlContainer()
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl()
        Me.WinControlContainer9 = New DevExpress.XtraReports.UI.WinControlContainer()
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl()
        Me.WinControlContainer8 = New DevExpress.XtraReports.UI.WinControlContainer()
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl()
        Me.WinControlContainer7 = New DevExpress.XtraReports.UI.WinControlContainer()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.WinControlContainer5 = New DevExpress.XtraReports.UI.WinControlContainer()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.XrLabel8 = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel5 = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblTitle = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel3 = New DevExpress.XtraReports.UI.XRLabel()
        Me.WinControlContainer2 = New DevExpress.XtraReports.UI.WinControlContainer()
        Me.chartPasses = New DevExpress.XtraCharts.ChartControl()
        Me.Simulated_Results_By_ChapterTableAdapter = New AldaLin.DaltaTiaDataSet_HistAnalTableAdapters.Simulated_Results_By_ChapterTableAdapter()
        Me.lblDate = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblName = New DevExpress.XtraReports.UI.XRLabel()
        Me.GroupHeader1 = New DevExpress.XtraReports.UI.GroupHeaderBand()
        Me.GroupFooter1 = New DevExpress.XtraReports.UI.GroupFooterBand()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.WinControlContainer6 = New DevExpress.XtraReports.UI.WinControlContainer()
        Me.LabelControl10 = New DevExpress.XtraEditors.LabelControl()
        Me.WinControlContainer21 = New DevExpress.XtraReports.UI.WinControlContainer()
        Me.LabelControl11 = New DevExpress.XtraEditors.LabelControl()
        Me.WinControlContainer22 = New DevExpress.XtraReports.UI.WinControlContainer()
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl()
        Me.LabelControl12 = New DevExpress.XtraEditors.LabelControl()
        Me.WinControlContainer14 = New DevExpress.XtraReports.UI.WinControlContainer()
        Me.LabelControl13 = New DevExpress.XtraEditors.LabelControl()
        Me.WinControlContainer23 = New DevExpress.XtraReports.UI.WinControlContainer()
        Me.ReportHeader = New DevExpress.XtraReports.UI.ReportHeaderBand()
        Me.XrChart1 = New DevExpress.XtraReports.UI.XRChart()
        Me.ChartControl1 = New DevExpress.XtraCharts.ChartControl()
        Me.WinControlContainer1 = New DevExpress.XtraReports.UI.WinControlContainer()
        Me.ChartControl2 = New DevExpress.XtraCharts.ChartControl()
        Me.WinControlContainer25 = New DevExpress.XtraReports.UI.WinControlContainer()
        Me.XrLabel7 = New DevExpress.XtraReports.UI.XRLabel()
        CType(Me.BindingSource1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DaltaTiaDataSet_HistAnal1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chartPasses, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(XyDiagram1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(FullStackedBarSeriesView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(FullStackedBarSeriesLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(FullStackedBarSeriesView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(FullStackedBarSeriesLabel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(FullStackedBarSeriesView3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(FullStackedBarSeriesLabel3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(FullStackedBarSeriesView4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(FullStackedBarSeriesLabel4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(FullStackedBarSeriesView5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(FullStackedBarSeriesLabel5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(FullStackedBarSeriesView6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(FullStackedBarSeriesLabel6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(FullStackedBarSeriesView7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.XrChart1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(XyDiagram2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(FullStackedBarSeriesView8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(FullStackedBarSeriesLabel7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(FullStackedBarSeriesView9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(FullStackedBarSeriesLabel8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(FullStackedBarSeriesView10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(FullStackedBarSeriesLabel9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(FullStackedBarSeriesView11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChartControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(XyDiagram3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(FullStackedBarSeriesView12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(FullStackedBarSeriesLabel10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(FullStackedBarSeriesView13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(FullStackedBarSeriesLabel11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(FullStackedBarSeriesView14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(FullStackedBarSeriesLabel12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(FullStackedBarSeriesView15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(FullStackedBarSeriesLabel13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(FullStackedBarSeriesView16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(FullStackedBarSeriesLabel14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(FullStackedBarSeriesView17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(FullStackedBarSeriesLabel15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(FullStackedBarSeriesView18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChartControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(XyDiagram4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(FullStackedBarSeriesView19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(FullStackedBarSeriesLabel16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(FullStackedBarSeriesView20, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(FullStackedBarSeriesLabel17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(FullStackedBarSeriesView21, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(FullStackedBarSeriesLabel18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(FullStackedBarSeriesView22, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'BindingSource1
        '
        Me.BindingSource1.DataMember = "Simulated_Results_By_Chapter"
        Me.BindingSource1.DataSource = Me.DaltaTiaDataSet_HistAnal1
        '
        'DaltaTiaDataSet_HistAnal1
        '
        Me.DaltaTiaDataSet_HistAnal1.DataSetName = "DaltaTiaDataSet_HistAnal"
        Me.DaltaTiaDataSet_HistAnal1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'Detail
        '
        Me.Detail.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.XrLabel4, Me.XrLabel1, Me.XrLabel2})
        Me.Detail.Height = 31
        Me.Detail.KeepTogether = True
        Me.Detail.Name = "Detail"
        Me.Detail.SortFields.AddRange(New DevExpress.XtraReports.UI.GroupField() {New DevExpress.XtraReports.UI.GroupField("ChapterCode", DevExpress.XtraReports.UI.XRColumnSortOrder.Ascending)})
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
        Me.XrLabel2.Location = New System.Drawing.Point(58, 8)
        Me.XrLabel2.Name = "XrLabel2"
        Me.XrLabel2.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel2.ParentStyleUsing.UseFont = False
        Me.XrLabel2.Size = New System.Drawing.Size(692, 17)
        Me.XrLabel2.Text = "XrLabel2"
        Me.XrLabel2.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'WinControlContainer20
        '
        Me.WinControlContainer20.Location = New System.Drawing.Point(525, 125)
        Me.WinControlContainer20.Name = "WinControlContainer20"
        Me.WinControlContainer20.Size = New System.Drawing.Size(233, 191)
        Me.WinControlContainer20.WinControl = Me.PanelControl2
        '
        'PanelControl2
        '
        Me.PanelControl2.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.PanelControl2.Appearance.Options.UseBackColor = True
        Me.PanelControl2.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl2.LookAndFeel.SkinName = "Blue"
        Me.PanelControl2.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Flat
        Me.PanelControl2.LookAndFeel.UseDefaultLookAndFeel = False
        Me.PanelControl2.Name = "PanelControl2"
        Me.PanelControl2.Size = New System.Drawing.Size(224, 183)
        Me.PanelControl2.TabIndex = 108
        '
        'WinControlContainer24
        '
        Me.WinControlContainer24.Location = New System.Drawing.Point(675, 221)
        Me.WinControlContainer24.Name = "WinControlContainer24"
        Me.WinControlContainer24.Size = New System.Drawing.Size(38, 14)
        Me.WinControlContainer24.WinControl = Me.lblNumberUnanswered
        '
        'lblNumberUnanswered
        '
        Me.lblNumberUnanswered.Location = New System.Drawing.Point(0, 0)
        Me.lblNumberUnanswered.Name = "lblNumberUnanswered"
        Me.lblNumberUnanswered.Size = New System.Drawing.Size(36, 13)
        Me.lblNumberUnanswered.TabIndex = 109
        Me.lblNumberUnanswered.Text = "dfdfdfd"
        '
        'XrLabel6
        '
        Me.XrLabel6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.XrLabel6.Location = New System.Drawing.Point(50, 100)
        Me.XrLabel6.Name = "XrLabel6"
        Me.XrLabel6.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel6.ParentStyleUsing.UseFont = False
        Me.XrLabel6.Size = New System.Drawing.Size(208, 17)
        Me.XrLabel6.Text = "Progress By Pass:"
        '
        'XrLine1
        '
        Me.XrLine1.Location = New System.Drawing.Point(533, 154)
        Me.XrLine1.Name = "XrLine1"
        Me.XrLine1.Size = New System.Drawing.Size(217, 8)
        '
        'WinControlContainer4
        '
        Me.WinControlContainer4.Location = New System.Drawing.Point(533, 188)
        Me.WinControlContainer4.Name = "WinControlContainer4"
        Me.WinControlContainer4.Size = New System.Drawing.Size(83, 14)
        Me.WinControlContainer4.WinControl = Me.LabelControl1
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(0, 0)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(80, 13)
        Me.LabelControl1.TabIndex = 106
        Me.LabelControl1.Text = "Number Correct:"
        '
        'WinControlContainer19
        '
        Me.WinControlContainer19.Location = New System.Drawing.Point(675, 271)
        Me.WinControlContainer19.Name = "WinControlContainer19"
        Me.WinControlContainer19.Size = New System.Drawing.Size(75, 14)
        Me.WinControlContainer19.WinControl = Me.lblPercentIncorrect
        '
        'lblPercentIncorrect
        '
        Me.lblPercentIncorrect.Location = New System.Drawing.Point(0, 0)
        Me.lblPercentIncorrect.Name = "lblPercentIncorrect"
        Me.lblPercentIncorrect.Size = New System.Drawing.Size(72, 13)
        Me.lblPercentIncorrect.TabIndex = 107
        Me.lblPercentIncorrect.Text = "LabelControl17"
        '
        'WinControlContainer18
        '
        Me.WinControlContainer18.Location = New System.Drawing.Point(675, 288)
        Me.WinControlContainer18.Name = "WinControlContainer18"
        Me.WinControlContainer18.Size = New System.Drawing.Size(75, 14)
        Me.WinControlContainer18.WinControl = Me.lblPercentUnanswered
        '
        'lblPercentUnanswered
        '
        Me.lblPercentUnanswered.Location = New System.Drawing.Point(0, 0)
        Me.lblPercentUnanswered.Name = "lblPercentUnanswered"
        Me.lblPercentUnanswered.Size = New System.Drawing.Size(72, 13)
        Me.lblPercentUnanswered.TabIndex = 106
        Me.lblPercentUnanswered.Text = "LabelControl16"
        '
        'WinControlContainer17
        '
        Me.WinControlContainer17.Location = New System.Drawing.Point(675, 238)
        Me.WinControlContainer17.Name = "WinControlContainer17"
        Me.WinControlContainer17.Size = New System.Drawing.Size(75, 14)
        Me.WinControlContainer17.WinControl = Me.lblTotalNumber
        '
        'lblTotalNumber
        '
        Me.lblTotalNumber.Location = New System.Drawing.Point(0, 0)
        Me.lblTotalNumber.Name = "lblTotalNumber"
        Me.lblTotalNumber.Size = New System.Drawing.Size(72, 13)
        Me.lblTotalNumber.TabIndex = 107
        Me.lblTotalNumber.Text = "LabelControl15"
        '
        'WinControlContainer16
        '
        Me.WinControlContainer16.Location = New System.Drawing.Point(675, 254)
        Me.WinControlContainer16.Name = "WinControlContainer16"
        Me.WinControlContainer16.Size = New System.Drawing.Size(75, 14)
        Me.WinControlContainer16.WinControl = Me.lblPercentCorrect
        '
        'lblPercentCorrect
        '
        Me.lblPercentCorrect.Appearance.Options.UseTextOptions = True
        Me.lblPercentCorrect.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.lblPercentCorrect.Location = New System.Drawing.Point(1, 0)
        Me.lblPercentCorrect.Name = "lblPercentCorrect"
        Me.lblPercentCorrect.Size = New System.Drawing.Size(72, 13)
        Me.lblPercentCorrect.TabIndex = 106
        Me.lblPercentCorrect.Text = "LabelControl14"
        '
        'WinControlContainer15
        '
        Me.WinControlContainer15.Location = New System.Drawing.Point(675, 204)
        Me.WinControlContainer15.Name = "WinControlContainer15"
        Me.WinControlContainer15.Size = New System.Drawing.Size(75, 14)
        Me.WinControlContainer15.WinControl = Me.lblNumberIncorrect
        '
        'lblNumberIncorrect
        '
        Me.lblNumberIncorrect.Appearance.Options.UseTextOptions = True
        Me.lblNumberIncorrect.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.lblNumberIncorrect.Location = New System.Drawing.Point(0, 0)
        Me.lblNumberIncorrect.Name = "lblNumberIncorrect"
        Me.lblNumberIncorrect.Size = New System.Drawing.Size(72, 13)
        Me.lblNumberIncorrect.TabIndex = 107
        Me.lblNumberIncorrect.Text = "LabelControl13"
        '
        'WinControlContainer13
        '
        Me.WinControlContainer13.Location = New System.Drawing.Point(675, 171)
        Me.WinControlContainer13.Name = "WinControlContainer13"
        Me.WinControlContainer13.Size = New System.Drawing.Size(75, 14)
        Me.WinControlContainer13.WinControl = Me.lblCurrentPass
        '
        'lblCurrentPass
        '
        Me.lblCurrentPass.Location = New System.Drawing.Point(0, 0)
        Me.lblCurrentPass.Name = "lblCurrentPass"
        Me.lblCurrentPass.Size = New System.Drawing.Size(72, 13)
        Me.lblCurrentPass.TabIndex = 107
        Me.lblCurrentPass.Text = "LabelControl11"
        '
        'WinControlContainer3
        '
        Me.WinControlContainer3.Location = New System.Drawing.Point(675, 188)
        Me.WinControlContainer3.Name = "WinControlContainer3"
        Me.WinControlContainer3.Size = New System.Drawing.Size(75, 14)
        Me.WinControlContainer3.WinControl = Me.lblNumberCorrect
        '
        'lblNumberCorrect
        '
        Me.lblNumberCorrect.Location = New System.Drawing.Point(0, 0)
        Me.lblNumberCorrect.Name = "lblNumberCorrect"
        Me.lblNumberCorrect.Size = New System.Drawing.Size(72, 13)
        Me.lblNumberCorrect.TabIndex = 106
        Me.lblNumberCorrect.Text = "LabelControl10"
        '
        'WinControlContainer12
        '
        Me.WinControlContainer12.Location = New System.Drawing.Point(533, 271)
        Me.WinControlContainer12.Name = "WinControlContainer12"
        Me.WinControlContainer12.Size = New System.Drawing.Size(92, 14)
        Me.WinControlContainer12.WinControl = Me.LabelControl9
        '
        'LabelControl9
        '
        Me.LabelControl9.Location = New System.Drawing.Point(0, 0)
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Size = New System.Drawing.Size(88, 13)
        Me.LabelControl9.TabIndex = 107
        Me.LabelControl9.Text = "Percent Incorrect:"
        '
        'WinControlContainer11
        '
        Me.WinControlContainer11.Location = New System.Drawing.Point(533, 288)
        Me.WinControlContainer11.Name = "WinControlContainer11"
        Me.WinControlContainer11.Size = New System.Drawing.Size(108, 14)
        Me.WinControlContainer11.WinControl = Me.LabelControl8
        '
        'LabelControl8
        '
        Me.LabelControl8.Location = New System.Drawing.Point(0, 0)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(104, 13)
        Me.LabelControl8.TabIndex = 106
        Me.LabelControl8.Text = "Percent Unanswered:"
        '
        'WinControlContainer10
        '
        Me.WinControlContainer10.Location = New System.Drawing.Point(533, 238)
        Me.WinControlContainer10.Name = "WinControlContainer10"
        Me.WinControlContainer10.Size = New System.Drawing.Size(71, 14)
        Me.WinControlContainer10.WinControl = Me.LabelControl7
        '
        'LabelControl7
        '
        Me.LabelControl7.Location = New System.Drawing.Point(0, 0)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(68, 13)
        Me.LabelControl7.TabIndex = 107
        Me.LabelControl7.Text = "Total Number:"
        '
        'WinControlContainer9
        '
        Me.WinControlContainer9.Location = New System.Drawing.Point(533, 254)
        Me.WinControlContainer9.Name = "WinControlContainer9"
        Me.WinControlContainer9.Size = New System.Drawing.Size(83, 14)
        Me.WinControlContainer9.WinControl = Me.LabelControl6
        '
        'LabelControl6
        '
        Me.LabelControl6.Location = New System.Drawing.Point(0, 0)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(80, 13)
        Me.LabelControl6.TabIndex = 106
        Me.LabelControl6.Text = "Percent Correct:"
        '
        'WinControlContainer8
        '
        Me.WinControlContainer8.Location = New System.Drawing.Point(533, 204)
        Me.WinControlContainer8.Name = "WinControlContainer8"
        Me.WinControlContainer8.Size = New System.Drawing.Size(92, 14)
        Me.WinControlContainer8.WinControl = Me.LabelControl5
        '
        'LabelControl5
        '
        Me.LabelControl5.Location = New System.Drawing.Point(0, 0)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(88, 13)
        Me.LabelControl5.TabIndex = 107
        Me.LabelControl5.Text = "Number Incorrect:"
        '
        'WinControlContainer7
        '
        Me.WinControlContainer7.Location = New System.Drawing.Point(533, 221)
        Me.WinControlContainer7.Name = "WinControlContainer7"
        Me.WinControlContainer7.Size = New System.Drawing.Size(108, 14)
        Me.WinControlContainer7.WinControl = Me.LabelControl4
        '
        'LabelControl4
        '
        Me.LabelControl4.Location = New System.Drawing.Point(0, 0)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(104, 13)
        Me.LabelControl4.TabIndex = 106
        Me.LabelControl4.Text = "Number Unanswered:"
        '
        'WinControlContainer5
        '
        Me.WinControlContainer5.Location = New System.Drawing.Point(533, 171)
        Me.WinControlContainer5.Name = "WinControlContainer5"
        Me.WinControlContainer5.Size = New System.Drawing.Size(69, 14)
        Me.WinControlContainer5.WinControl = Me.LabelControl2
        '
        'LabelControl2
        '
        Me.LabelControl2.Location = New System.Drawing.Point(0, 0)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(66, 13)
        Me.LabelControl2.TabIndex = 107
        Me.LabelControl2.Text = "Current Pass:"
        '
        'XrLabel8
        '
        Me.XrLabel8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XrLabel8.Location = New System.Drawing.Point(533, 138)
        Me.XrLabel8.Name = "XrLabel8"
        Me.XrLabel8.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel8.ParentStyleUsing.UseFont = False
        Me.XrLabel8.Size = New System.Drawing.Size(200, 17)
        Me.XrLabel8.Text = "Current Pass Summary"
        '
        'XrLabel5
        '
        Me.XrLabel5.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.XrLabel5.Location = New System.Drawing.Point(483, 0)
        Me.XrLabel5.Name = "XrLabel5"
        Me.XrLabel5.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel5.ParentStyleUsing.UseFont = False
        Me.XrLabel5.Size = New System.Drawing.Size(275, 17)
        Me.XrLabel5.Text = "MelleVio DaltaTia - Historical Analysis"
        '
        'lblTitle
        '
        Me.lblTitle.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.lblTitle.Location = New System.Drawing.Point(8, 21)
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
        Me.XrLabel3.Location = New System.Drawing.Point(8, 808)
        Me.XrLabel3.Name = "XrLabel3"
        Me.XrLabel3.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel3.ParentStyleUsing.UseFont = False
        Me.XrLabel3.Size = New System.Drawing.Size(125, 17)
        Me.XrLabel3.Text = "Category Legend:"
        '
        'WinControlContainer2
        '
        Me.WinControlContainer2.Location = New System.Drawing.Point(0, 125)
        Me.WinControlContainer2.Name = "WinControlContainer2"
        Me.WinControlContainer2.Size = New System.Drawing.Size(517, 192)
        Me.WinControlContainer2.WinControl = Me.chartPasses
        '
        'chartPasses
        '
        Me.chartPasses.BorderOptions.Color = System.Drawing.Color.Transparent
        Me.chartPasses.BorderOptions.Visible = False
        Me.chartPasses.DataAdapter = Me.Simulated_Results_By_ChapterTableAdapter
        XyDiagram1.AxisX.Alignment = DevExpress.XtraCharts.AxisAlignment.Zero
        XyDiagram1.AxisX.Tickmarks.MinorVisible = False
        XyDiagram1.AxisX.Range.SideMarginsEnabled = True
        XyDiagram1.AxisX.GridLines.Visible = True
        XyDiagram1.AxisY.Visible = False
        XyDiagram1.AxisY.Alignment = DevExpress.XtraCharts.AxisAlignment.Zero
        XyDiagram1.AxisY.Title.Alignment = System.Drawing.StringAlignment.Near
        XyDiagram1.AxisY.Tickmarks.MinorVisible = False
        XyDiagram1.AxisY.GridSpacing = 0.1R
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
        XyDiagram1.DefaultPane.BackImage.Image = CType(resources.GetObject("resource.Image"), System.Drawing.Image)
        Me.chartPasses.Diagram = XyDiagram1
        Me.chartPasses.FillStyle.FillMode = DevExpress.XtraCharts.FillMode.Gradient
        RectangleGradientFillOptions1.Color2 = System.Drawing.Color.White
        Me.chartPasses.FillStyle.Options = RectangleGradientFillOptions1
        Me.chartPasses.Legend.AlignmentVertical = DevExpress.XtraCharts.LegendAlignmentVertical.Center
        Me.chartPasses.Legend.Visible = False
        Me.chartPasses.Legend.MarkerSize = New System.Drawing.Size(25, 15)
        Me.chartPasses.Legend.SpacingVertical = 0
        Me.chartPasses.Legend.SpacingHorizontal = 0
        Me.chartPasses.Legend.FillStyle.FillMode = DevExpress.XtraCharts.FillMode.Gradient
        Me.chartPasses.Legend.FillStyle.Options = RectangleGradientFillOptions2
        Me.chartPasses.Legend.BackColor = System.Drawing.Color.White
        Me.chartPasses.Legend.Border.Visible = False
        Me.chartPasses.Legend.Shadow.Size = 1
        Me.chartPasses.Location = New System.Drawing.Point(15, 550)
        Me.chartPasses.Name = "chartPasses"
        Me.chartPasses.PaletteName = "Cram_Palette"
        Me.chartPasses.PaletteRepository.Add("Cram_Palette", Palette1)
        Series1.Name = "Correct"
        Series1.Points.AddRange(New DevExpress.XtraCharts.SeriesPoint() {SeriesPoint1})
        FullStackedBarSeriesView1.BarWidth = 0.4R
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
        FullStackedBarSeriesView2.BarWidth = 0.4R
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
        Series3.Name = "Correct"
        Series3.Points.AddRange(New DevExpress.XtraCharts.SeriesPoint() {SeriesPoint3})
        FullStackedBarSeriesView3.BarWidth = 0.4R
        FullStackedBarSeriesView3.Border.Visible = False
        FullStackedBarSeriesView3.FillStyle.FillMode = DevExpress.XtraCharts.FillMode.Gradient
        RectangleGradientFillOptions5.GradientMode = DevExpress.XtraCharts.RectangleGradientMode.LeftToRight
        RectangleGradientFillOptions5.Color2 = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        FullStackedBarSeriesView3.FillStyle.Options = RectangleGradientFillOptions5
        FullStackedBarSeriesView3.Shadow.Visible = True
        FullStackedBarSeriesView3.Color = System.Drawing.Color.Green
        Series3.View = FullStackedBarSeriesView3
        FullStackedBarSeriesLabel3.HiddenSerializableString = "to be serialized"
        FullStackedBarSeriesLabel3.Text = "<empty>"
        Series3.Label = FullStackedBarSeriesLabel3
        FullStackedBarPointOptions2.HiddenSerializableString = "to be serialized"
        Series3.LegendPointOptions = FullStackedBarPointOptions2
        Series3.SynchronizePointOptions = False
        Series3.PointOptionsTypeName = "FullStackedBarPointOptions"
        Series4.Name = "Not Answered"
        Series4.Points.AddRange(New DevExpress.XtraCharts.SeriesPoint() {SeriesPoint4})
        FullStackedBarSeriesView4.BarWidth = 0.4R
        FullStackedBarSeriesView4.Border.Visible = False
        FullStackedBarSeriesView4.FillStyle.FillMode = DevExpress.XtraCharts.FillMode.Gradient
        RectangleGradientFillOptions6.GradientMode = DevExpress.XtraCharts.RectangleGradientMode.LeftToRight
        RectangleGradientFillOptions6.Color2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        FullStackedBarSeriesView4.FillStyle.Options = RectangleGradientFillOptions6
        FullStackedBarSeriesView4.Shadow.Visible = True
        FullStackedBarSeriesView4.Color = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Series4.View = FullStackedBarSeriesView4
        FullStackedBarSeriesLabel4.HiddenSerializableString = "to be serialized"
        FullStackedBarSeriesLabel4.Visible = False
        FullStackedBarSeriesLabel4.Text = "<empty>"
        Series4.Label = FullStackedBarSeriesLabel4
        Series4.PointOptionsTypeName = "FullStackedBarPointOptions"
        Series5.Name = "Correct"
        Series5.Points.AddRange(New DevExpress.XtraCharts.SeriesPoint() {SeriesPoint5})
        FullStackedBarSeriesView5.BarWidth = 0.4R
        FullStackedBarSeriesView5.Border.Visible = False
        FullStackedBarSeriesView5.FillStyle.FillMode = DevExpress.XtraCharts.FillMode.Gradient
        RectangleGradientFillOptions7.GradientMode = DevExpress.XtraCharts.RectangleGradientMode.LeftToRight
        RectangleGradientFillOptions7.Color2 = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        FullStackedBarSeriesView5.FillStyle.Options = RectangleGradientFillOptions7
        FullStackedBarSeriesView5.Shadow.Visible = True
        FullStackedBarSeriesView5.Color = System.Drawing.Color.Green
        Series5.View = FullStackedBarSeriesView5
        FullStackedBarSeriesLabel5.HiddenSerializableString = "to be serialized"
        FullStackedBarSeriesLabel5.Text = "<empty>"
        Series5.Label = FullStackedBarSeriesLabel5
        FullStackedBarPointOptions3.HiddenSerializableString = "to be serialized"
        Series5.LegendPointOptions = FullStackedBarPointOptions3
        Series5.SynchronizePointOptions = False
        Series5.PointOptionsTypeName = "FullStackedBarPointOptions"
        Series6.Name = "Not Answered"
        Series6.Points.AddRange(New DevExpress.XtraCharts.SeriesPoint() {SeriesPoint6})
        FullStackedBarSeriesView6.BarWidth = 0.4R
        FullStackedBarSeriesView6.Border.Visible = False
        FullStackedBarSeriesView6.FillStyle.FillMode = DevExpress.XtraCharts.FillMode.Gradient
        RectangleGradientFillOptions8.GradientMode = DevExpress.XtraCharts.RectangleGradientMode.LeftToRight
        RectangleGradientFillOptions8.Color2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        FullStackedBarSeriesView6.FillStyle.Options = RectangleGradientFillOptions8
        FullStackedBarSeriesView6.Shadow.Visible = True
        FullStackedBarSeriesView6.Color = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Series6.View = FullStackedBarSeriesView6
        FullStackedBarSeriesLabel6.HiddenSerializableString = "to be serialized"
        FullStackedBarSeriesLabel6.Visible = False
        FullStackedBarSeriesLabel6.Text = "<empty>"
        Series6.Label = FullStackedBarSeriesLabel6
        Series6.PointOptionsTypeName = "FullStackedBarPointOptions"
        Me.chartPasses.SeriesSerializable = New DevExpress.XtraCharts.Series() {Series1, Series2, Series3, Series4, Series5, Series6}
        Me.chartPasses.SeriesTemplate.View = FullStackedBarSeriesView7
        Me.chartPasses.SeriesTemplate.PointOptionsTypeName = "FullStackedBarPointOptions"
        Me.chartPasses.Size = New System.Drawing.Size(496, 184)
        Me.chartPasses.TabIndex = 96
        '
        'Simulated_Results_By_ChapterTableAdapter
        '
        Me.Simulated_Results_By_ChapterTableAdapter.ClearBeforeFill = True
        '
        'lblDate
        '
        Me.lblDate.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.lblDate.Location = New System.Drawing.Point(17, 67)
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblDate.ParentStyleUsing.UseFont = False
        Me.lblDate.Size = New System.Drawing.Size(308, 23)
        Me.lblDate.Text = "date"
        '
        'lblName
        '
        Me.lblName.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.lblName.Location = New System.Drawing.Point(17, 47)
        Me.lblName.Name = "lblName"
        Me.lblName.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblName.ParentStyleUsing.UseFont = False
        Me.lblName.Size = New System.Drawing.Size(308, 23)
        Me.lblName.Text = "lblName"
        '
        'GroupHeader1
        '
        Me.GroupHeader1.GroupFields.AddRange(New DevExpress.XtraReports.UI.GroupField() {New DevExpress.XtraReports.UI.GroupField("ChapterDesc", DevExpress.XtraReports.UI.XRColumnSortOrder.Ascending)})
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
        'LabelControl3
        '
        Me.LabelControl3.Location = New System.Drawing.Point(0, 0)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(66, 13)
        Me.LabelControl3.TabIndex = 106
        Me.LabelControl3.Text = "LabelControl3"
        '
        'WinControlContainer6
        '
        Me.WinControlContainer6.Location = New System.Drawing.Point(550, 183)
        Me.WinControlContainer6.Name = "WinControlContainer6"
        Me.WinControlContainer6.Size = New System.Drawing.Size(83, 14)
        Me.WinControlContainer6.WinControl = Me.LabelControl3
        '
        'LabelControl10
        '
        Me.LabelControl10.Location = New System.Drawing.Point(0, 0)
        Me.LabelControl10.Name = "LabelControl10"
        Me.LabelControl10.Size = New System.Drawing.Size(72, 13)
        Me.LabelControl10.TabIndex = 107
        Me.LabelControl10.Text = "LabelControl10"
        '
        'WinControlContainer21
        '
        Me.WinControlContainer21.Location = New System.Drawing.Point(533, 158)
        Me.WinControlContainer21.Name = "WinControlContainer21"
        Me.WinControlContainer21.Size = New System.Drawing.Size(69, 14)
        Me.WinControlContainer21.WinControl = Me.LabelControl10
        '
        'LabelControl11
        '
        Me.LabelControl11.Location = New System.Drawing.Point(0, 0)
        Me.LabelControl11.Name = "LabelControl11"
        Me.LabelControl11.Size = New System.Drawing.Size(72, 13)
        Me.LabelControl11.TabIndex = 107
        Me.LabelControl11.Text = "LabelControl11"
        '
        'WinControlContainer22
        '
        Me.WinControlContainer22.Location = New System.Drawing.Point(533, 158)
        Me.WinControlContainer22.Name = "WinControlContainer22"
        Me.WinControlContainer22.Size = New System.Drawing.Size(69, 14)
        Me.WinControlContainer22.WinControl = Me.LabelControl11
        '
        'PanelControl1
        '
        Me.PanelControl1.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(200, 100)
        Me.PanelControl1.TabIndex = 0
        '
        'LabelControl12
        '
        Me.LabelControl12.Location = New System.Drawing.Point(0, 0)
        Me.LabelControl12.Name = "LabelControl12"
        Me.LabelControl12.Size = New System.Drawing.Size(72, 13)
        Me.LabelControl12.TabIndex = 106
        Me.LabelControl12.Text = "LabelControl12"
        '
        'WinControlContainer14
        '
        Me.WinControlContainer14.Location = New System.Drawing.Point(667, 292)
        Me.WinControlContainer14.Name = "WinControlContainer14"
        Me.WinControlContainer14.Size = New System.Drawing.Size(75, 14)
        Me.WinControlContainer14.WinControl = Me.LabelControl12
        '
        'LabelControl13
        '
        Me.LabelControl13.Location = New System.Drawing.Point(0, 0)
        Me.LabelControl13.Name = "LabelControl13"
        Me.LabelControl13.Size = New System.Drawing.Size(72, 13)
        Me.LabelControl13.TabIndex = 106
        Me.LabelControl13.Text = "LabelControl13"
        '
        'WinControlContainer23
        '
        Me.WinControlContainer23.Location = New System.Drawing.Point(667, 292)
        Me.WinControlContainer23.Name = "WinControlContainer23"
        Me.WinControlContainer23.Size = New System.Drawing.Size(75, 14)
        Me.WinControlContainer23.WinControl = Me.LabelControl13
        '
        'ReportHeader
        '
        Me.ReportHeader.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.XrLabel7, Me.XrChart1, Me.XrLabel6, Me.XrLabel8, Me.WinControlContainer5, Me.WinControlContainer7, Me.WinControlContainer8, Me.WinControlContainer9, Me.WinControlContainer10, Me.WinControlContainer11, Me.WinControlContainer12, Me.WinControlContainer3, Me.WinControlContainer13, Me.WinControlContainer15, Me.WinControlContainer16, Me.WinControlContainer17, Me.WinControlContainer18, Me.WinControlContainer19, Me.WinControlContainer4, Me.XrLine1, Me.WinControlContainer24, Me.XrLabel3, Me.lblTitle, Me.WinControlContainer20, Me.XrLabel5, Me.WinControlContainer2, Me.lblDate, Me.lblName})
        Me.ReportHeader.Height = 826
        Me.ReportHeader.Name = "ReportHeader"
        '
        'XrChart1
        '
        Me.XrChart1.DataAdapter = Me.Simulated_Results_By_ChapterTableAdapter
        Me.XrChart1.DataSource = Me.BindingSource1
        XyDiagram2.AxisX.Reverse = True
        XyDiagram2.AxisX.Range.SideMarginsEnabled = True
        XyDiagram2.AxisY.Visible = False
        XyDiagram2.AxisY.Range.MinValueSerializable = "0"
        XyDiagram2.AxisY.Range.MaxValueSerializable = "1"
        XyDiagram2.AxisY.Range.Auto = False
        XyDiagram2.AxisY.Range.AlwaysShowZeroLevel = False
        XyDiagram2.AxisY.Range.SideMarginsEnabled = False
        XyDiagram2.AxisY.NumericOptions.Precision = 0
        XyDiagram2.Rotated = True
        XyDiagram2.BackColor = System.Drawing.Color.White
        Me.XrChart1.Diagram = XyDiagram2
        Me.XrChart1.Location = New System.Drawing.Point(0, 350)
        Me.XrChart1.Name = "XrChart1"
        Me.XrChart1.PaletteName = "Palette 1"
        Me.XrChart1.PaletteRepository.Add("Palette 1", Palette2)
        Me.XrChart1.ParentStyleUsing.UseBackColor = False
        Me.XrChart1.ParentStyleUsing.UseBorderColor = False
        Me.XrChart1.ParentStyleUsing.UseBorders = False
        Series7.Name = "Correct"
        Series7.DataSource = Me.BindingSource1
        Series7.ArgumentDataMember = "ChapterCode"
        FullStackedBarSeriesView8.FillStyle.FillMode = DevExpress.XtraCharts.FillMode.Gradient
        RectangleGradientFillOptions9.GradientMode = DevExpress.XtraCharts.RectangleGradientMode.LeftToRight
        RectangleGradientFillOptions9.Color2 = System.Drawing.Color.White
        FullStackedBarSeriesView8.FillStyle.Options = RectangleGradientFillOptions9
        Series7.View = FullStackedBarSeriesView8
        Series7.ValueDataMembersSerializable = "Correct"
        FullStackedBarSeriesLabel7.HiddenSerializableString = "to be serialized"
        FullStackedBarSeriesLabel7.Visible = False
        Series7.Label = FullStackedBarSeriesLabel7
        FullStackedBarPointOptions4.HiddenSerializableString = "to be serialized"
        FullStackedBarPointOptions4.ValueNumericOptions.Format = DevExpress.XtraCharts.NumericFormat.Percent
        Series7.PointOptions = FullStackedBarPointOptions4
        Series7.PointOptionsTypeName = "FullStackedBarPointOptions"
        Series8.Name = "Wrong"
        Series8.DataSource = Me.BindingSource1
        Series8.ArgumentDataMember = "ChapterCode"
        FullStackedBarSeriesView9.FillStyle.FillMode = DevExpress.XtraCharts.FillMode.Gradient
        RectangleGradientFillOptions10.GradientMode = DevExpress.XtraCharts.RectangleGradientMode.LeftToRight
        RectangleGradientFillOptions10.Color2 = System.Drawing.Color.White
        FullStackedBarSeriesView9.FillStyle.Options = RectangleGradientFillOptions10
        Series8.View = FullStackedBarSeriesView9
        Series8.ValueDataMembersSerializable = "Wrong"
        FullStackedBarSeriesLabel8.HiddenSerializableString = "to be serialized"
        FullStackedBarSeriesLabel8.Visible = False
        Series8.Label = FullStackedBarSeriesLabel8
        Series8.PointOptionsTypeName = "FullStackedBarPointOptions"
        Series9.Name = "Not Answered"
        Series9.DataSource = Me.BindingSource1
        Series9.ArgumentDataMember = "ChapterCode"
        FullStackedBarSeriesView10.FillStyle.FillMode = DevExpress.XtraCharts.FillMode.Gradient
        RectangleGradientFillOptions11.GradientMode = DevExpress.XtraCharts.RectangleGradientMode.LeftToRight
        RectangleGradientFillOptions11.Color2 = System.Drawing.Color.White
        FullStackedBarSeriesView10.FillStyle.Options = RectangleGradientFillOptions11
        Series9.View = FullStackedBarSeriesView10
        Series9.ValueDataMembersSerializable = "NotAnswered"
        FullStackedBarSeriesLabel9.HiddenSerializableString = "to be serialized"
        FullStackedBarSeriesLabel9.Visible = False
        Series9.Label = FullStackedBarSeriesLabel9
        Series9.PointOptionsTypeName = "FullStackedBarPointOptions"
        Me.XrChart1.SeriesSerializable = New DevExpress.XtraCharts.Series() {Series7, Series8, Series9}
        Me.XrChart1.SeriesTemplate.View = FullStackedBarSeriesView11
        Me.XrChart1.SeriesTemplate.PointOptionsTypeName = "FullStackedBarPointOptions"
        Me.XrChart1.Size = New System.Drawing.Size(758, 433)
        ChartTitle1.Dock = DevExpress.XtraCharts.ChartTitleDockStyle.Left
        ChartTitle1.Font = New System.Drawing.Font("Tahoma", 11.0!)
        ChartTitle1.Text = "Category"
        ChartTitle1.TextColor = System.Drawing.Color.Black
        ChartTitle2.Dock = DevExpress.XtraCharts.ChartTitleDockStyle.Bottom
        ChartTitle2.Font = New System.Drawing.Font("Tahoma", 11.0!)
        ChartTitle2.Text = "Number of Questions"
        ChartTitle2.TextColor = System.Drawing.Color.Black
        ChartTitle2.Visible = False
        Me.XrChart1.Titles.AddRange(New DevExpress.XtraCharts.ChartTitle() {ChartTitle1, ChartTitle2})
        '
        'ChartControl1
        '
        Me.ChartControl1.BorderOptions.Color = System.Drawing.Color.Transparent
        Me.ChartControl1.BorderOptions.Visible = False
        Me.ChartControl1.DataAdapter = Me.Simulated_Results_By_ChapterTableAdapter
        XyDiagram3.AxisX.Alignment = DevExpress.XtraCharts.AxisAlignment.Zero
        XyDiagram3.AxisX.Tickmarks.MinorVisible = False
        XyDiagram3.AxisX.Range.SideMarginsEnabled = True
        XyDiagram3.AxisX.GridLines.Visible = True
        XyDiagram3.AxisY.Visible = False
        XyDiagram3.AxisY.Alignment = DevExpress.XtraCharts.AxisAlignment.Zero
        XyDiagram3.AxisY.Title.Alignment = System.Drawing.StringAlignment.Near
        XyDiagram3.AxisY.Tickmarks.MinorVisible = False
        XyDiagram3.AxisY.GridSpacing = 0.1R
        XyDiagram3.AxisY.GridSpacingAuto = False
        XyDiagram3.AxisY.Range.MinValueSerializable = "0"
        XyDiagram3.AxisY.Range.MaxValueSerializable = "1.02"
        XyDiagram3.AxisY.Range.Auto = False
        XyDiagram3.AxisY.Range.AlwaysShowZeroLevel = False
        XyDiagram3.AxisY.Range.SideMarginsEnabled = True
        XyDiagram3.AxisY.GridLines.Visible = False
        XyDiagram3.Rotated = True
        XyDiagram3.BackColor = System.Drawing.Color.Transparent
        XyDiagram3.Shadow.Size = 1
        XyDiagram3.Shadow.Color = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ChartControl1.Diagram = XyDiagram3
        Me.ChartControl1.FillStyle.FillMode = DevExpress.XtraCharts.FillMode.Gradient
        Me.ChartControl1.FillStyle.Options = RectangleGradientFillOptions12
        Me.ChartControl1.Legend.AlignmentVertical = DevExpress.XtraCharts.LegendAlignmentVertical.Center
        Me.ChartControl1.Legend.Visible = False
        Me.ChartControl1.Legend.MarkerSize = New System.Drawing.Size(25, 15)
        Me.ChartControl1.Legend.SpacingVertical = 0
        Me.ChartControl1.Legend.SpacingHorizontal = 0
        Me.ChartControl1.Legend.FillStyle.FillMode = DevExpress.XtraCharts.FillMode.Gradient
        Me.ChartControl1.Legend.FillStyle.Options = RectangleGradientFillOptions13
        Me.ChartControl1.Legend.BackColor = System.Drawing.Color.White
        Me.ChartControl1.Legend.Border.Visible = False
        Me.ChartControl1.Legend.Shadow.Size = 1
        Me.ChartControl1.Location = New System.Drawing.Point(15, 550)
        Me.ChartControl1.Name = "ChartControl1"
        Me.ChartControl1.PaletteName = "Cram_Palette"
        Me.ChartControl1.PaletteRepository.Add("Cram_Palette", Palette3)
        Series10.Name = "Correct"
        Series10.Points.AddRange(New DevExpress.XtraCharts.SeriesPoint() {SeriesPoint7})
        FullStackedBarSeriesView12.BarWidth = 0.4R
        FullStackedBarSeriesView12.Border.Visible = False
        FullStackedBarSeriesView12.FillStyle.FillMode = DevExpress.XtraCharts.FillMode.Gradient
        RectangleGradientFillOptions14.GradientMode = DevExpress.XtraCharts.RectangleGradientMode.LeftToRight
        RectangleGradientFillOptions14.Color2 = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        FullStackedBarSeriesView12.FillStyle.Options = RectangleGradientFillOptions14
        FullStackedBarSeriesView12.Shadow.Visible = True
        FullStackedBarSeriesView12.Color = System.Drawing.Color.Green
        Series10.View = FullStackedBarSeriesView12
        FullStackedBarSeriesLabel10.HiddenSerializableString = "to be serialized"
        FullStackedBarSeriesLabel10.Text = "<empty>"
        Series10.Label = FullStackedBarSeriesLabel10
        FullStackedBarPointOptions5.HiddenSerializableString = "to be serialized"
        Series10.LegendPointOptions = FullStackedBarPointOptions5
        Series10.SynchronizePointOptions = False
        Series10.PointOptionsTypeName = "FullStackedBarPointOptions"
        Series11.Name = "Not Answered"
        Series11.Points.AddRange(New DevExpress.XtraCharts.SeriesPoint() {SeriesPoint8})
        FullStackedBarSeriesView13.BarWidth = 0.4R
        FullStackedBarSeriesView13.Border.Visible = False
        FullStackedBarSeriesView13.FillStyle.FillMode = DevExpress.XtraCharts.FillMode.Gradient
        RectangleGradientFillOptions15.GradientMode = DevExpress.XtraCharts.RectangleGradientMode.LeftToRight
        RectangleGradientFillOptions15.Color2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        FullStackedBarSeriesView13.FillStyle.Options = RectangleGradientFillOptions15
        FullStackedBarSeriesView13.Shadow.Visible = True
        FullStackedBarSeriesView13.Color = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Series11.View = FullStackedBarSeriesView13
        FullStackedBarSeriesLabel11.HiddenSerializableString = "to be serialized"
        FullStackedBarSeriesLabel11.Visible = False
        FullStackedBarSeriesLabel11.Text = "<empty>"
        Series11.Label = FullStackedBarSeriesLabel11
        Series11.PointOptionsTypeName = "FullStackedBarPointOptions"
        Series12.Name = "Correct"
        Series12.Points.AddRange(New DevExpress.XtraCharts.SeriesPoint() {SeriesPoint9})
        FullStackedBarSeriesView14.BarWidth = 0.4R
        FullStackedBarSeriesView14.Border.Visible = False
        FullStackedBarSeriesView14.FillStyle.FillMode = DevExpress.XtraCharts.FillMode.Gradient
        RectangleGradientFillOptions16.GradientMode = DevExpress.XtraCharts.RectangleGradientMode.LeftToRight
        RectangleGradientFillOptions16.Color2 = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        FullStackedBarSeriesView14.FillStyle.Options = RectangleGradientFillOptions16
        FullStackedBarSeriesView14.Shadow.Visible = True
        FullStackedBarSeriesView14.Color = System.Drawing.Color.Green
        Series12.View = FullStackedBarSeriesView14
        FullStackedBarSeriesLabel12.HiddenSerializableString = "to be serialized"
        FullStackedBarSeriesLabel12.Text = "<empty>"
        Series12.Label = FullStackedBarSeriesLabel12
        FullStackedBarPointOptions6.HiddenSerializableString = "to be serialized"
        Series12.LegendPointOptions = FullStackedBarPointOptions6
        Series12.SynchronizePointOptions = False
        Series12.PointOptionsTypeName = "FullStackedBarPointOptions"
        Series13.Name = "Not Answered"
        Series13.Points.AddRange(New DevExpress.XtraCharts.SeriesPoint() {SeriesPoint10})
        FullStackedBarSeriesView15.BarWidth = 0.4R
        FullStackedBarSeriesView15.Border.Visible = False
        FullStackedBarSeriesView15.FillStyle.FillMode = DevExpress.XtraCharts.FillMode.Gradient
        RectangleGradientFillOptions17.GradientMode = DevExpress.XtraCharts.RectangleGradientMode.LeftToRight
        RectangleGradientFillOptions17.Color2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        FullStackedBarSeriesView15.FillStyle.Options = RectangleGradientFillOptions17
        FullStackedBarSeriesView15.Shadow.Visible = True
        FullStackedBarSeriesView15.Color = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Series13.View = FullStackedBarSeriesView15
        FullStackedBarSeriesLabel13.HiddenSerializableString = "to be serialized"
        FullStackedBarSeriesLabel13.Visible = False
        FullStackedBarSeriesLabel13.Text = "<empty>"
        Series13.Label = FullStackedBarSeriesLabel13
        Series13.PointOptionsTypeName = "FullStackedBarPointOptions"
        Series14.Name = "Correct"
        Series14.Points.AddRange(New DevExpress.XtraCharts.SeriesPoint() {SeriesPoint11})
        FullStackedBarSeriesView16.BarWidth = 0.4R
        FullStackedBarSeriesView16.Border.Visible = False
        FullStackedBarSeriesView16.FillStyle.FillMode = DevExpress.XtraCharts.FillMode.Gradient
        RectangleGradientFillOptions18.GradientMode = DevExpress.XtraCharts.RectangleGradientMode.LeftToRight
        RectangleGradientFillOptions18.Color2 = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        FullStackedBarSeriesView16.FillStyle.Options = RectangleGradientFillOptions18
        FullStackedBarSeriesView16.Shadow.Visible = True
        FullStackedBarSeriesView16.Color = System.Drawing.Color.Green
        Series14.View = FullStackedBarSeriesView16
        FullStackedBarSeriesLabel14.HiddenSerializableString = "to be serialized"
        FullStackedBarSeriesLabel14.Text = "<empty>"
        Series14.Label = FullStackedBarSeriesLabel14
        FullStackedBarPointOptions7.HiddenSerializableString = "to be serialized"
        Series14.LegendPointOptions = FullStackedBarPointOptions7
        Series14.SynchronizePointOptions = False
        Series14.PointOptionsTypeName = "FullStackedBarPointOptions"
        Series15.Name = "Not Answered"
        Series15.Points.AddRange(New DevExpress.XtraCharts.SeriesPoint() {SeriesPoint12})
        FullStackedBarSeriesView17.BarWidth = 0.4R
        FullStackedBarSeriesView17.Border.Visible = False
        FullStackedBarSeriesView17.FillStyle.FillMode = DevExpress.XtraCharts.FillMode.Gradient
        RectangleGradientFillOptions19.GradientMode = DevExpress.XtraCharts.RectangleGradientMode.LeftToRight
        RectangleGradientFillOptions19.Color2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        FullStackedBarSeriesView17.FillStyle.Options = RectangleGradientFillOptions19
        FullStackedBarSeriesView17.Shadow.Visible = True
        FullStackedBarSeriesView17.Color = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Series15.View = FullStackedBarSeriesView17
        FullStackedBarSeriesLabel15.HiddenSerializableString = "to be serialized"
        FullStackedBarSeriesLabel15.Visible = False
        FullStackedBarSeriesLabel15.Text = "<empty>"
        Series15.Label = FullStackedBarSeriesLabel15
        Series15.PointOptionsTypeName = "FullStackedBarPointOptions"
        Me.ChartControl1.SeriesSerializable = New DevExpress.XtraCharts.Series() {Series10, Series11, Series12, Series13, Series14, Series15}
        Me.ChartControl1.SeriesTemplate.View = FullStackedBarSeriesView18
        Me.ChartControl1.SeriesTemplate.PointOptionsTypeName = "FullStackedBarPointOptions"
        Me.ChartControl1.Size = New System.Drawing.Size(488, 192)
        Me.ChartControl1.TabIndex = 96
        '
        'WinControlContainer1
        '
        Me.WinControlContainer1.Location = New System.Drawing.Point(8, 117)
        Me.WinControlContainer1.Name = "WinControlContainer1"
        Me.WinControlContainer1.Size = New System.Drawing.Size(508, 200)
        Me.WinControlContainer1.WinControl = Me.ChartControl1
        '
        'ChartControl2
        '
        Me.ChartControl2.BorderOptions.Color = System.Drawing.Color.Transparent
        Me.ChartControl2.BorderOptions.Visible = False
        Me.ChartControl2.DataAdapter = Me.Simulated_Results_By_ChapterTableAdapter
        XyDiagram4.AxisX.Alignment = DevExpress.XtraCharts.AxisAlignment.Zero
        XyDiagram4.AxisX.Tickmarks.MinorVisible = False
        XyDiagram4.AxisX.Range.SideMarginsEnabled = True
        XyDiagram4.AxisX.GridLines.Visible = True
        XyDiagram4.AxisY.Visible = False
        XyDiagram4.AxisY.Alignment = DevExpress.XtraCharts.AxisAlignment.Zero
        XyDiagram4.AxisY.Title.Alignment = System.Drawing.StringAlignment.Near
        XyDiagram4.AxisY.Tickmarks.MinorVisible = False
        XyDiagram4.AxisY.GridSpacing = 0.1R
        XyDiagram4.AxisY.GridSpacingAuto = False
        XyDiagram4.AxisY.Range.MinValueSerializable = "0"
        XyDiagram4.AxisY.Range.MaxValueSerializable = "1.02"
        XyDiagram4.AxisY.Range.Auto = False
        XyDiagram4.AxisY.Range.AlwaysShowZeroLevel = False
        XyDiagram4.AxisY.Range.SideMarginsEnabled = True
        XyDiagram4.AxisY.GridLines.Visible = False
        XyDiagram4.Rotated = True
        XyDiagram4.DefaultPane.BackColor = System.Drawing.Color.Transparent
        XyDiagram4.DefaultPane.Shadow.Size = 1
        XyDiagram4.DefaultPane.Shadow.Color = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ChartControl2.Diagram = XyDiagram4
        Me.ChartControl2.FillStyle.FillMode = DevExpress.XtraCharts.FillMode.Gradient
        Me.ChartControl2.FillStyle.Options = RectangleGradientFillOptions20
        Me.ChartControl2.Legend.AlignmentVertical = DevExpress.XtraCharts.LegendAlignmentVertical.Center
        Me.ChartControl2.Legend.Visible = False
        Me.ChartControl2.Legend.MarkerSize = New System.Drawing.Size(25, 15)
        Me.ChartControl2.Legend.SpacingVertical = 0
        Me.ChartControl2.Legend.SpacingHorizontal = 0
        Me.ChartControl2.Legend.FillStyle.FillMode = DevExpress.XtraCharts.FillMode.Gradient
        Me.ChartControl2.Legend.FillStyle.Options = RectangleGradientFillOptions21
        Me.ChartControl2.Legend.BackColor = System.Drawing.Color.White
        Me.ChartControl2.Legend.Border.Visible = False
        Me.ChartControl2.Legend.Shadow.Size = 1
        Me.ChartControl2.Location = New System.Drawing.Point(15, 550)
        Me.ChartControl2.Name = "ChartControl2"
        Me.ChartControl2.PaletteName = "Cram_Palette"
        Me.ChartControl2.PaletteRepository.Add("Cram_Palette", Palette4)
        Series16.Name = "Correct"
        Series16.Points.AddRange(New DevExpress.XtraCharts.SeriesPoint() {SeriesPoint13})
        FullStackedBarSeriesView19.BarWidth = 0.4R
        FullStackedBarSeriesView19.Border.Visible = False
        FullStackedBarSeriesView19.FillStyle.FillMode = DevExpress.XtraCharts.FillMode.Gradient
        RectangleGradientFillOptions22.GradientMode = DevExpress.XtraCharts.RectangleGradientMode.LeftToRight
        RectangleGradientFillOptions22.Color2 = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        FullStackedBarSeriesView19.FillStyle.Options = RectangleGradientFillOptions22
        FullStackedBarSeriesView19.Shadow.Visible = True
        FullStackedBarSeriesView19.Color = System.Drawing.Color.Green
        Series16.View = FullStackedBarSeriesView19
        FullStackedBarSeriesLabel16.HiddenSerializableString = "to be serialized"
        FullStackedBarSeriesLabel16.Text = "<empty>"
        Series16.Label = FullStackedBarSeriesLabel16
        FullStackedBarPointOptions8.HiddenSerializableString = "to be serialized"
        Series16.LegendPointOptions = FullStackedBarPointOptions8
        Series16.SynchronizePointOptions = False
        Series16.PointOptionsTypeName = "FullStackedBarPointOptions"
        Series17.Name = "Not Answered"
        Series17.Points.AddRange(New DevExpress.XtraCharts.SeriesPoint() {SeriesPoint14})
        FullStackedBarSeriesView20.BarWidth = 0.4R
        FullStackedBarSeriesView20.Border.Visible = False
        FullStackedBarSeriesView20.FillStyle.FillMode = DevExpress.XtraCharts.FillMode.Gradient
        RectangleGradientFillOptions23.GradientMode = DevExpress.XtraCharts.RectangleGradientMode.LeftToRight
        RectangleGradientFillOptions23.Color2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        FullStackedBarSeriesView20.FillStyle.Options = RectangleGradientFillOptions23
        FullStackedBarSeriesView20.Shadow.Visible = True
        FullStackedBarSeriesView20.Color = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Series17.View = FullStackedBarSeriesView20
        FullStackedBarSeriesLabel17.HiddenSerializableString = "to be serialized"
        FullStackedBarSeriesLabel17.Visible = False
        FullStackedBarSeriesLabel17.Text = "<empty>"
        Series17.Label = FullStackedBarSeriesLabel17
        Series17.PointOptionsTypeName = "FullStackedBarPointOptions"
        Series18.Name = "Correct"
        Series18.Points.AddRange(New DevExpress.XtraCharts.SeriesPoint() {SeriesPoint15})
        FullStackedBarSeriesView21.BarWidth = 0.4R
        FullStackedBarSeriesView21.Border.Visible = False
        FullStackedBarSeriesView21.FillStyle.FillMode = DevExpress.XtraCharts.FillMode.Gradient
        RectangleGradientFillOptions24.GradientMode = DevExpress.XtraCharts.RectangleGradientMode.LeftToRight
        RectangleGradientFillOptions24.Color2 = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        FullStackedBarSeriesView21.FillStyle.Options = RectangleGradientFillOptions24
        FullStackedBarSeriesView21.Shadow.Visible = True
        FullStackedBarSeriesView21.Color = System.Drawing.Color.Green
        Series18.View = FullStackedBarSeriesView21
        FullStackedBarSeriesLabel18.HiddenSerializableString = "to be serialized"
        FullStackedBarSeriesLabel18.Text = "<empty>"
        Series18.Label = FullStackedBarSeriesLabel18
        FullStackedBarPointOptions9.HiddenSerializableString = "to be serialized"
        Series18.LegendPointOptions = FullStackedBarPointOptions9
        Series18.SynchronizePointOptions = False
        Series18.PointOptionsTypeName = "FullStackedBarPointOptions"
        Me.ChartControl2.SeriesSerializable = New DevExpress.XtraCharts.Series() {Series16, Series17, Series18}
        Me.ChartControl2.SeriesTemplate.View = FullStackedBarSeriesView22
        Me.ChartControl2.SeriesTemplate.PointOptionsTypeName = "FullStackedBarPointOptions"
        Me.ChartControl2.Size = New System.Drawing.Size(488, 192)
        Me.ChartControl2.TabIndex = 96
        '
        'WinControlContainer25
        '
        Me.WinControlContainer25.Location = New System.Drawing.Point(8, 117)
        Me.WinControlContainer25.Name = "WinControlContainer25"
        Me.WinControlContainer25.Size = New System.Drawing.Size(508, 200)
        Me.WinControlContainer25.WinControl = Me.ChartControl2
        '
        'XrLabel7
        '
        Me.XrLabel7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.XrLabel7.Location = New System.Drawing.Point(50, 333)
        Me.XrLabel7.Name = "XrLabel7"
        Me.XrLabel7.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel7.ParentStyleUsing.UseFont = False
        Me.XrLabel7.Size = New System.Drawing.Size(267, 17)
        Me.XrLabel7.Text = "Category Overall Percentage"
        '
        'XtraHistAnalysis
        '
        Me.Bands.AddRange(New DevExpress.XtraReports.UI.Band() {Me.Detail, Me.GroupHeader1, Me.GroupFooter1, Me.ReportHeader})
        Me.DataSource = Me.BindingSource1
        Me.Margins = New System.Drawing.Printing.Margins(50, 40, 29, 50)
        CType(Me.BindingSource1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DaltaTiaDataSet_HistAnal1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(XyDiagram1, System.ComponentModel.ISupportInitialize).EndInit()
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
        CType(FullStackedBarSeriesLabel4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(FullStackedBarSeriesView5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(FullStackedBarSeriesLabel5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(FullStackedBarSeriesView6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(FullStackedBarSeriesLabel6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(FullStackedBarSeriesView7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chartPasses, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(XyDiagram2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(FullStackedBarSeriesView8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(FullStackedBarSeriesLabel7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(FullStackedBarSeriesView9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(FullStackedBarSeriesLabel8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(FullStackedBarSeriesView10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(FullStackedBarSeriesLabel9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(FullStackedBarSeriesView11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.XrChart1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(XyDiagram3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(FullStackedBarSeriesView12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(FullStackedBarSeriesLabel10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(FullStackedBarSeriesView13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(FullStackedBarSeriesLabel11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(FullStackedBarSeriesView14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(FullStackedBarSeriesLabel12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(FullStackedBarSeriesView15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(FullStackedBarSeriesLabel13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(FullStackedBarSeriesView16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(FullStackedBarSeriesLabel14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(FullStackedBarSeriesView17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(FullStackedBarSeriesLabel15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(FullStackedBarSeriesView18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChartControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(XyDiagram4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(FullStackedBarSeriesView19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(FullStackedBarSeriesLabel16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(FullStackedBarSeriesView20, System.ComponentModel.ISupportInitialize).EndInit()
        CType(FullStackedBarSeriesLabel17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(FullStackedBarSeriesView21, System.ComponentModel.ISupportInitialize).EndInit()
        CType(FullStackedBarSeriesLabel18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(FullStackedBarSeriesView22, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChartControl2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    Friend WithEvents Detail As DevExpress.XtraReports.UI.DetailBand
    Friend WithEvents lblDate As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents lblName As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents WinControlContainer2 As DevExpress.XtraReports.UI.WinControlContainer
    Friend WithEvents chartPasses As DevExpress.XtraCharts.ChartControl
    Friend WithEvents XrLabel2 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel1 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents GroupHeader1 As DevExpress.XtraReports.UI.GroupHeaderBand
    Friend WithEvents GroupFooter1 As DevExpress.XtraReports.UI.GroupFooterBand
    Friend WithEvents XrLabel3 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel4 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents lblTitle As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel5 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel6 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents WinControlContainer5 As DevExpress.XtraReports.UI.WinControlContainer
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents WinControlContainer4 As DevExpress.XtraReports.UI.WinControlContainer
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents WinControlContainer6 As DevExpress.XtraReports.UI.WinControlContainer
    Friend WithEvents WinControlContainer12 As DevExpress.XtraReports.UI.WinControlContainer
    Friend WithEvents LabelControl9 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents WinControlContainer11 As DevExpress.XtraReports.UI.WinControlContainer
    Friend WithEvents LabelControl8 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents WinControlContainer10 As DevExpress.XtraReports.UI.WinControlContainer
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents WinControlContainer9 As DevExpress.XtraReports.UI.WinControlContainer
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents WinControlContainer8 As DevExpress.XtraReports.UI.WinControlContainer
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents WinControlContainer7 As DevExpress.XtraReports.UI.WinControlContainer
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents WinControlContainer19 As DevExpress.XtraReports.UI.WinControlContainer
    Friend WithEvents lblPercentIncorrect As DevExpress.XtraEditors.LabelControl
    Friend WithEvents WinControlContainer18 As DevExpress.XtraReports.UI.WinControlContainer
    Friend WithEvents lblPercentUnanswered As DevExpress.XtraEditors.LabelControl
    Friend WithEvents WinControlContainer17 As DevExpress.XtraReports.UI.WinControlContainer
    Friend WithEvents lblTotalNumber As DevExpress.XtraEditors.LabelControl
    Friend WithEvents WinControlContainer16 As DevExpress.XtraReports.UI.WinControlContainer
    Friend WithEvents lblPercentCorrect As DevExpress.XtraEditors.LabelControl
    Friend WithEvents WinControlContainer15 As DevExpress.XtraReports.UI.WinControlContainer
    Friend WithEvents lblNumberIncorrect As DevExpress.XtraEditors.LabelControl
    Friend WithEvents WinControlContainer13 As DevExpress.XtraReports.UI.WinControlContainer
    Friend WithEvents lblCurrentPass As DevExpress.XtraEditors.LabelControl
    Friend WithEvents WinControlContainer3 As DevExpress.XtraReports.UI.WinControlContainer
    Friend WithEvents lblNumberCorrect As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl10 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents WinControlContainer21 As DevExpress.XtraReports.UI.WinControlContainer
    Friend WithEvents LabelControl11 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents WinControlContainer22 As DevExpress.XtraReports.UI.WinControlContainer
    Friend WithEvents XrLine1 As DevExpress.XtraReports.UI.XRLine
    Friend WithEvents XrLabel8 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents WinControlContainer20 As DevExpress.XtraReports.UI.WinControlContainer
    Friend WithEvents PanelControl2 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents LabelControl12 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents WinControlContainer14 As DevExpress.XtraReports.UI.WinControlContainer
    Friend WithEvents WinControlContainer24 As DevExpress.XtraReports.UI.WinControlContainer
    Friend WithEvents lblNumberUnanswered As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl13 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents WinControlContainer23 As DevExpress.XtraReports.UI.WinControlContainer
    Friend WithEvents ReportHeader As DevExpress.XtraReports.UI.ReportHeaderBand
    Friend WithEvents ChartControl1 As DevExpress.XtraCharts.ChartControl
    Friend WithEvents WinControlContainer1 As DevExpress.XtraReports.UI.WinControlContainer
    Friend WithEvents ChartControl2 As DevExpress.XtraCharts.ChartControl
    Friend WithEvents WinControlContainer25 As DevExpress.XtraReports.UI.WinControlContainer
    Friend WithEvents DaltaTiaDataSet_HistAnal1 As DaltaTiaDataSet_HistAnal
    Friend WithEvents Simulated_Results_By_ChapterTableAdapter As AldaLin.DaltaTiaDataSet_HistAnalTableAdapters.Simulated_Results_By_ChapterTableAdapter
    Friend WithEvents BindingSource1 As System.Windows.Forms.BindingSource
    Friend WithEvents XrChart1 As DevExpress.XtraReports.UI.XRChart
    Friend WithEvents XrLabel7 As DevExpress.XtraReports.UI.XRLabel

End Class
