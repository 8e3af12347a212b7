Imports System.Text
Imports System.Windows.Forms.VisualStyles
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports System.Math
Imports System.IO
Partial Public Class frmMain
    Inherits System.windows.forms.Form

    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Dim XyDiagram1 As DevExpress.XtraCharts.XYDiagram = New DevExpress.XtraCharts.XYDiagram
        Dim PaletteEntry1 As DevExpress.XtraCharts.PaletteEntry = New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(37, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(37, Byte), Integer)))
        Dim PaletteEntry2 As DevExpress.XtraCharts.PaletteEntry = New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(89, Byte), Integer), CType(CType(89, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(89, Byte), Integer), CType(CType(89, Byte), Integer)))
        Dim PaletteEntry3 As DevExpress.XtraCharts.PaletteEntry = New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.Silver, System.Drawing.Color.Silver)
        Dim Palette1 As DevExpress.XtraCharts.Palette = New DevExpress.XtraCharts.Palette("Cram_Palette", DevExpress.XtraCharts.PaletteScaleMode.Repeat, New DevExpress.XtraCharts.PaletteEntry() {PaletteEntry1, PaletteEntry2, PaletteEntry3})
        Dim Series1 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series
        Dim FullStackedBarSeriesLabel1 As DevExpress.XtraCharts.FullStackedBarSeriesLabel = New DevExpress.XtraCharts.FullStackedBarSeriesLabel
        Dim SeriesPoint1 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint("Pass 1", New Object() {75})
        Dim FullStackedBarPointOptions1 As DevExpress.XtraCharts.FullStackedBarPointOptions = New DevExpress.XtraCharts.FullStackedBarPointOptions
        Dim FullStackedBarPointOptions2 As DevExpress.XtraCharts.FullStackedBarPointOptions = New DevExpress.XtraCharts.FullStackedBarPointOptions
        Dim FullStackedBarSeriesView1 As DevExpress.XtraCharts.FullStackedBarSeriesView = New DevExpress.XtraCharts.FullStackedBarSeriesView
        Dim RectangleGradientFillOptions1 As DevExpress.XtraCharts.RectangleGradientFillOptions = New DevExpress.XtraCharts.RectangleGradientFillOptions
        Dim Series2 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series
        Dim FullStackedBarSeriesLabel2 As DevExpress.XtraCharts.FullStackedBarSeriesLabel = New DevExpress.XtraCharts.FullStackedBarSeriesLabel
        Dim SeriesPoint2 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint("Pass 1", New Object() {10})
        Dim FullStackedBarPointOptions3 As DevExpress.XtraCharts.FullStackedBarPointOptions = New DevExpress.XtraCharts.FullStackedBarPointOptions
        Dim FullStackedBarSeriesView2 As DevExpress.XtraCharts.FullStackedBarSeriesView = New DevExpress.XtraCharts.FullStackedBarSeriesView
        Dim RectangleGradientFillOptions2 As DevExpress.XtraCharts.RectangleGradientFillOptions = New DevExpress.XtraCharts.RectangleGradientFillOptions
        Dim Series3 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series
        Dim FullStackedBarSeriesLabel3 As DevExpress.XtraCharts.FullStackedBarSeriesLabel = New DevExpress.XtraCharts.FullStackedBarSeriesLabel
        Dim SeriesPoint3 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint("Pass 1", New Object() {15})
        Dim FullStackedBarPointOptions4 As DevExpress.XtraCharts.FullStackedBarPointOptions = New DevExpress.XtraCharts.FullStackedBarPointOptions
        Dim FullStackedBarSeriesView3 As DevExpress.XtraCharts.FullStackedBarSeriesView = New DevExpress.XtraCharts.FullStackedBarSeriesView
        Dim RectangleGradientFillOptions3 As DevExpress.XtraCharts.RectangleGradientFillOptions = New DevExpress.XtraCharts.RectangleGradientFillOptions
        Dim FullStackedBarSeriesLabel4 As DevExpress.XtraCharts.FullStackedBarSeriesLabel = New DevExpress.XtraCharts.FullStackedBarSeriesLabel
        Dim FullStackedBarSeriesView4 As DevExpress.XtraCharts.FullStackedBarSeriesView = New DevExpress.XtraCharts.FullStackedBarSeriesView
        Dim XyDiagram2 As DevExpress.XtraCharts.XYDiagram = New DevExpress.XtraCharts.XYDiagram
        Dim PaletteEntry4 As DevExpress.XtraCharts.PaletteEntry = New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(37, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(37, Byte), Integer)))
        Dim PaletteEntry5 As DevExpress.XtraCharts.PaletteEntry = New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(89, Byte), Integer), CType(CType(89, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(89, Byte), Integer), CType(CType(89, Byte), Integer)))
        Dim PaletteEntry6 As DevExpress.XtraCharts.PaletteEntry = New DevExpress.XtraCharts.PaletteEntry(System.Drawing.Color.Silver, System.Drawing.Color.Silver)
        Dim Palette2 As DevExpress.XtraCharts.Palette = New DevExpress.XtraCharts.Palette("Cram_Palette", DevExpress.XtraCharts.PaletteScaleMode.Repeat, New DevExpress.XtraCharts.PaletteEntry() {PaletteEntry4, PaletteEntry5, PaletteEntry6})
        Dim Series4 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series
        Dim FullStackedBarSeriesLabel5 As DevExpress.XtraCharts.FullStackedBarSeriesLabel = New DevExpress.XtraCharts.FullStackedBarSeriesLabel
        Dim SeriesPoint4 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint("Pass 1", New Object() {60})
        Dim FullStackedBarPointOptions5 As DevExpress.XtraCharts.FullStackedBarPointOptions = New DevExpress.XtraCharts.FullStackedBarPointOptions
        Dim FullStackedBarPointOptions6 As DevExpress.XtraCharts.FullStackedBarPointOptions = New DevExpress.XtraCharts.FullStackedBarPointOptions
        Dim FullStackedBarSeriesView5 As DevExpress.XtraCharts.FullStackedBarSeriesView = New DevExpress.XtraCharts.FullStackedBarSeriesView
        Dim RectangleGradientFillOptions4 As DevExpress.XtraCharts.RectangleGradientFillOptions = New DevExpress.XtraCharts.RectangleGradientFillOptions
        Dim Series5 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series
        Dim FullStackedBarSeriesLabel6 As DevExpress.XtraCharts.FullStackedBarSeriesLabel = New DevExpress.XtraCharts.FullStackedBarSeriesLabel
        Dim SeriesPoint5 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint("Pass 1", New Object() {10})
        Dim FullStackedBarPointOptions7 As DevExpress.XtraCharts.FullStackedBarPointOptions = New DevExpress.XtraCharts.FullStackedBarPointOptions
        Dim FullStackedBarSeriesView6 As DevExpress.XtraCharts.FullStackedBarSeriesView = New DevExpress.XtraCharts.FullStackedBarSeriesView
        Dim RectangleGradientFillOptions5 As DevExpress.XtraCharts.RectangleGradientFillOptions = New DevExpress.XtraCharts.RectangleGradientFillOptions
        Dim Series6 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series
        Dim FullStackedBarSeriesLabel7 As DevExpress.XtraCharts.FullStackedBarSeriesLabel = New DevExpress.XtraCharts.FullStackedBarSeriesLabel
        Dim SeriesPoint6 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint("Pass 1", New Object() {30})
        Dim FullStackedBarPointOptions8 As DevExpress.XtraCharts.FullStackedBarPointOptions = New DevExpress.XtraCharts.FullStackedBarPointOptions
        Dim FullStackedBarSeriesView7 As DevExpress.XtraCharts.FullStackedBarSeriesView = New DevExpress.XtraCharts.FullStackedBarSeriesView
        Dim RectangleGradientFillOptions6 As DevExpress.XtraCharts.RectangleGradientFillOptions = New DevExpress.XtraCharts.RectangleGradientFillOptions
        Dim Series7 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series
        Dim PointSeriesLabel1 As DevExpress.XtraCharts.PointSeriesLabel = New DevExpress.XtraCharts.PointSeriesLabel
        Dim PointOptions1 As DevExpress.XtraCharts.PointOptions = New DevExpress.XtraCharts.PointOptions
        Dim PointSeriesView1 As DevExpress.XtraCharts.PointSeriesView = New DevExpress.XtraCharts.PointSeriesView
        Dim FullStackedBarSeriesLabel8 As DevExpress.XtraCharts.FullStackedBarSeriesLabel = New DevExpress.XtraCharts.FullStackedBarSeriesLabel
        Dim FullStackedBarSeriesView8 As DevExpress.XtraCharts.FullStackedBarSeriesView = New DevExpress.XtraCharts.FullStackedBarSeriesView
        Dim TreeNode1 As AltaVim.WinForms.ExtendedTreeNode = New AltaVim.WinForms.ExtendedTreeNode
        Dim TreeNode2 As AltaVim.WinForms.ExtendedTreeNode = New AltaVim.WinForms.ExtendedTreeNode
        Dim TreeNode3 As AltaVim.WinForms.ExtendedTreeNode = New AltaVim.WinForms.ExtendedTreeNode
        Dim TreeNode4 As AltaVim.WinForms.ExtendedTreeNode = New AltaVim.WinForms.ExtendedTreeNode
        Dim TreeNode5 As AltaVim.WinForms.ExtendedTreeNode = New AltaVim.WinForms.ExtendedTreeNode
        Dim TreeNode6 As AltaVim.WinForms.ExtendedTreeNode = New AltaVim.WinForms.ExtendedTreeNode
        Dim TreeNode7 As AltaVim.WinForms.ExtendedTreeNode = New AltaVim.WinForms.ExtendedTreeNode
        Dim TreeNode8 As AltaVim.WinForms.ExtendedTreeNode = New AltaVim.WinForms.ExtendedTreeNode
        Dim TreeNode9 As AltaVim.WinForms.ExtendedTreeNode = New AltaVim.WinForms.ExtendedTreeNode
        Dim TreeNode10 As AltaVim.WinForms.ExtendedTreeNode = New AltaVim.WinForms.ExtendedTreeNode(New AltaVim.WinForms.ExtendedTreeNode() {TreeNode1, TreeNode2, TreeNode3, TreeNode4, TreeNode5, TreeNode6, TreeNode7, TreeNode8, TreeNode9})
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.pnlHolder_Adaptive = New System.Windows.Forms.Panel
        Me.Label45 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.btnPrintHistAnal = New RibbonStyle.RibbonMenuButton
        Me.btnBeginAdaptive = New RibbonStyle.RibbonMenuButton
        Me.chkAdvance = New System.Windows.Forms.CheckBox
        Me.pnlAdvanceAdaptive = New System.Windows.Forms.Panel
        Me.txtAdvanceWordSrc = New System.Windows.Forms.TextBox
        Me.chkNotes = New System.Windows.Forms.CheckBox
        Me.cmbByPriority = New System.Windows.Forms.ComboBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.cmbSorting = New System.Windows.Forms.ComboBox
        Me.ChartControl1 = New DevExpress.XtraCharts.ChartControl
        Me.exTree_Adaptive = New AltaVim.WinForms.ExtendedTreeView
        Me.lblAdaptiveCount = New System.Windows.Forms.Label
        Me.trkAdaptive = New System.Windows.Forms.TrackBar
        Me.pnlHolder_Home = New System.Windows.Forms.Panel
        Me.htmlui_Home = New Syncfusion.Windows.Forms.HTMLUI.HTMLUIControl
        Me.pnlHolder_Pretest = New System.Windows.Forms.Panel
        Me.btnPrint = New System.Windows.Forms.PictureBox
        Me.btnBegin = New RibbonStyle.RibbonMenuButton
        Me.lblPretestCount = New System.Windows.Forms.Label
        Me.pnlPretest = New System.Windows.Forms.Panel
        Me.htmlui_Pretest = New Syncfusion.Windows.Forms.HTMLUI.HTMLUIControl
        Me.Label17 = New System.Windows.Forms.Label
        Me.tmrHistoryChartBuild = New System.Windows.Forms.Timer(Me.components)
        Me.btnSimExam = New System.Windows.Forms.PictureBox
        Me.btnPretest = New System.Windows.Forms.PictureBox
        Me.btnHome = New System.Windows.Forms.PictureBox
        Me.btnSimExercises = New System.Windows.Forms.PictureBox
        Me.btnAdaptive = New System.Windows.Forms.PictureBox
        Me.ribbonMenu_Exam = New RibbonStyle.RibbonMenuButton
        Me.FileMenuStrip = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ChangeExamsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CheckForUpdatesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ChangeUserToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EditCurrentUserToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ribbonMenu_Question = New RibbonStyle.RibbonMenuButton
        Me.HistoryMenuStrip = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.HistoricalAnalysisToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ClearHistoryToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.PretestAssessmentToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SimulatedExamResultsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ExportHistoryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ImportHistoryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ribbonMenu_Notes = New RibbonStyle.RibbonMenuButton
        Me.ViewMenuStrip = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.AllNotesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ribbonMenu_Help = New RibbonStyle.RibbonMenuButton
        Me.HelpMenuStrip = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.FeatureTourToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ContactUsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.pnlHolder_SimulatedExam = New System.Windows.Forms.Panel
        Me.cmbSimTitle = New System.Windows.Forms.ComboBox
        Me.lblHideXXXSim = New System.Windows.Forms.Label
        Me.btnPrintSim = New System.Windows.Forms.PictureBox
        Me.htmlui_SimulatedResults = New Syncfusion.Windows.Forms.HTMLUI.HTMLUIControl
        Me.chartHistByChapter = New DevExpress.XtraCharts.ChartControl
        Me.lblSimExamTimeLimit = New System.Windows.Forms.Label
        Me.lblSimCount = New System.Windows.Forms.Label
        Me.lstSimIndex = New System.Windows.Forms.ListBox
        Me.btnBeginSimExam = New RibbonStyle.RibbonMenuButton
        Me.pnlHolder_SimulatedExercise = New System.Windows.Forms.Panel
        Me.www = New Syncfusion.Windows.Forms.HTMLUI.HTMLUIControl
        Me.btnTryMe = New RibbonStyle.RibbonMenuButton
        Me.btnHelpMe = New RibbonStyle.RibbonMenuButton
        Me.btnShowMe = New RibbonStyle.RibbonMenuButton
        Me.cmbSims = New System.Windows.Forms.ComboBox
        Me.tmrChartDelay = New System.Windows.Forms.Timer(Me.components)
        Me.btnSendFeedback = New RibbonStyle.RibbonMenuButton
        Me.pnlCCNA = New System.Windows.Forms.Panel
        Me.btnBeginCCNASimulation = New RibbonStyle.RibbonMenuButton
        Me.rtbMission = New System.Windows.Forms.RichTextBox
        Me.treeCCNA = New AltaVim.WinForms.ExtendedTreeView
        Me.SkinEngine1 = New Sunisoft.IrisSkin.SkinEngine(CType(Me, System.ComponentModel.Component))
        Me.pnlHolder_Adaptive.SuspendLayout()
        Me.pnlAdvanceAdaptive.SuspendLayout()
        CType(Me.ChartControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(XyDiagram1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(FullStackedBarSeriesLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(FullStackedBarSeriesView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(FullStackedBarSeriesLabel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(FullStackedBarSeriesView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(FullStackedBarSeriesLabel3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(FullStackedBarSeriesView3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(FullStackedBarSeriesLabel4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(FullStackedBarSeriesView4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.exTree_Adaptive, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.trkAdaptive, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlHolder_Home.SuspendLayout()
        CType(Me.htmlui_Home, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlHolder_Pretest.SuspendLayout()
        CType(Me.btnPrint, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlPretest.SuspendLayout()
        CType(Me.htmlui_Pretest, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnSimExam, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnPretest, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnHome, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnSimExercises, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnAdaptive, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FileMenuStrip.SuspendLayout()
        Me.HistoryMenuStrip.SuspendLayout()
        Me.ViewMenuStrip.SuspendLayout()
        Me.HelpMenuStrip.SuspendLayout()
        Me.pnlHolder_SimulatedExam.SuspendLayout()
        CType(Me.btnPrintSim, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.htmlui_SimulatedResults, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.htmlui_SimulatedResults.SuspendLayout()
        CType(Me.chartHistByChapter, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(XyDiagram2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(FullStackedBarSeriesLabel5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(FullStackedBarSeriesView5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(FullStackedBarSeriesLabel6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(FullStackedBarSeriesView6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(FullStackedBarSeriesLabel7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(FullStackedBarSeriesView7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(PointSeriesLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(PointSeriesView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(FullStackedBarSeriesLabel8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(FullStackedBarSeriesView8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlHolder_SimulatedExercise.SuspendLayout()
        CType(Me.www, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlCCNA.SuspendLayout()
        CType(Me.treeCCNA, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CheckBox1
        '
        Me.CheckBox1.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox1.Location = New System.Drawing.Point(-56, 299)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox1.Size = New System.Drawing.Size(16, 24)
        Me.CheckBox1.TabIndex = 103
        Me.CheckBox1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CheckBox1.UseVisualStyleBackColor = False
        '
        'pnlHolder_Adaptive
        '
        Me.pnlHolder_Adaptive.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.pnlHolder_Adaptive.BackgroundImage = CType(resources.GetObject("pnlHolder_Adaptive.BackgroundImage"), System.Drawing.Image)
        Me.pnlHolder_Adaptive.Controls.Add(Me.Label45)
        Me.pnlHolder_Adaptive.Controls.Add(Me.Label1)
        Me.pnlHolder_Adaptive.Controls.Add(Me.btnPrintHistAnal)
        Me.pnlHolder_Adaptive.Controls.Add(Me.btnBeginAdaptive)
        Me.pnlHolder_Adaptive.Controls.Add(Me.chkAdvance)
        Me.pnlHolder_Adaptive.Controls.Add(Me.pnlAdvanceAdaptive)
        Me.pnlHolder_Adaptive.Controls.Add(Me.ChartControl1)
        Me.pnlHolder_Adaptive.Controls.Add(Me.exTree_Adaptive)
        Me.pnlHolder_Adaptive.Controls.Add(Me.lblAdaptiveCount)
        Me.pnlHolder_Adaptive.Controls.Add(Me.trkAdaptive)
        Me.pnlHolder_Adaptive.Location = New System.Drawing.Point(6, 0)
        Me.pnlHolder_Adaptive.Name = "pnlHolder_Adaptive"
        Me.pnlHolder_Adaptive.Size = New System.Drawing.Size(738, 617)
        Me.pnlHolder_Adaptive.TabIndex = 106
        Me.pnlHolder_Adaptive.Tag = ""
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.BackColor = System.Drawing.Color.Transparent
        Me.Label45.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.ForeColor = System.Drawing.Color.Black
        Me.Label45.Location = New System.Drawing.Point(550, 192)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(170, 13)
        Me.Label45.TabIndex = 175
        Me.Label45.Text = "* Overrides all other options"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(467, 256)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(26, 14)
        Me.Label1.TabIndex = 107
        Me.Label1.Text = "*"
        '
        'btnPrintHistAnal
        '
        Me.btnPrintHistAnal.Arrow = RibbonStyle.RibbonMenuButton.e_arrow.None
        Me.btnPrintHistAnal.BackColor = System.Drawing.Color.Transparent
        Me.btnPrintHistAnal.ColorBase = System.Drawing.Color.FromArgb(CType(CType(186, Byte), Integer), CType(CType(209, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.btnPrintHistAnal.ColorBaseStroke = System.Drawing.Color.FromArgb(CType(CType(152, Byte), Integer), CType(CType(187, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.btnPrintHistAnal.ColorOn = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(78, Byte), Integer))
        Me.btnPrintHistAnal.ColorOnStroke = System.Drawing.Color.FromArgb(CType(CType(196, Byte), Integer), CType(CType(177, Byte), Integer), CType(CType(118, Byte), Integer))
        Me.btnPrintHistAnal.ColorPress = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnPrintHistAnal.ColorPressStroke = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnPrintHistAnal.FadingSpeed = 20
        Me.btnPrintHistAnal.FlatAppearance.BorderSize = 0
        Me.btnPrintHistAnal.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPrintHistAnal.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPrintHistAnal.ForeColor = System.Drawing.Color.DarkBlue
        Me.btnPrintHistAnal.GroupPos = RibbonStyle.RibbonMenuButton.e_groupPos.None
        Me.btnPrintHistAnal.Image = Global.AldaLin.My.Resources.Resources.historical_32
        Me.btnPrintHistAnal.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnPrintHistAnal.ImageLocation = RibbonStyle.RibbonMenuButton.e_imagelocation.Right
        Me.btnPrintHistAnal.ImageOffset = 4
        Me.btnPrintHistAnal.IsPressed = False
        Me.btnPrintHistAnal.KeepPress = False
        Me.btnPrintHistAnal.Location = New System.Drawing.Point(405, 427)
        Me.btnPrintHistAnal.MaxImageSize = New System.Drawing.Point(0, 0)
        Me.btnPrintHistAnal.MenuPos = New System.Drawing.Point(0, 0)
        Me.btnPrintHistAnal.Name = "btnPrintHistAnal"
        Me.btnPrintHistAnal.Radius = 6
        Me.btnPrintHistAnal.ShowBase = RibbonStyle.RibbonMenuButton.e_showbase.Yes
        Me.btnPrintHistAnal.Size = New System.Drawing.Size(175, 42)
        Me.btnPrintHistAnal.SplitButton = RibbonStyle.RibbonMenuButton.e_splitbutton.No
        Me.btnPrintHistAnal.SplitDistance = 0
        Me.btnPrintHistAnal.TabIndex = 174
        Me.btnPrintHistAnal.Tag = "9999"
        Me.btnPrintHistAnal.Text = "Historical Analysis"
        Me.btnPrintHistAnal.Title = ""
        Me.btnPrintHistAnal.UseVisualStyleBackColor = True
        '
        'btnBeginAdaptive
        '
        Me.btnBeginAdaptive.Arrow = RibbonStyle.RibbonMenuButton.e_arrow.None
        Me.btnBeginAdaptive.BackColor = System.Drawing.Color.Transparent
        Me.btnBeginAdaptive.ColorBase = System.Drawing.Color.FromArgb(CType(CType(186, Byte), Integer), CType(CType(209, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.btnBeginAdaptive.ColorBaseStroke = System.Drawing.Color.FromArgb(CType(CType(152, Byte), Integer), CType(CType(187, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.btnBeginAdaptive.ColorOn = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(78, Byte), Integer))
        Me.btnBeginAdaptive.ColorOnStroke = System.Drawing.Color.FromArgb(CType(CType(196, Byte), Integer), CType(CType(177, Byte), Integer), CType(CType(118, Byte), Integer))
        Me.btnBeginAdaptive.ColorPress = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnBeginAdaptive.ColorPressStroke = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnBeginAdaptive.FadingSpeed = 20
        Me.btnBeginAdaptive.FlatAppearance.BorderSize = 0
        Me.btnBeginAdaptive.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnBeginAdaptive.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBeginAdaptive.ForeColor = System.Drawing.Color.DarkBlue
        Me.btnBeginAdaptive.GroupPos = RibbonStyle.RibbonMenuButton.e_groupPos.None
        Me.btnBeginAdaptive.Image = Global.AldaLin.My.Resources.Resources.button_launch_big
        Me.btnBeginAdaptive.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnBeginAdaptive.ImageLocation = RibbonStyle.RibbonMenuButton.e_imagelocation.Right
        Me.btnBeginAdaptive.ImageOffset = 4
        Me.btnBeginAdaptive.IsPressed = False
        Me.btnBeginAdaptive.KeepPress = False
        Me.btnBeginAdaptive.Location = New System.Drawing.Point(595, 427)
        Me.btnBeginAdaptive.MaxImageSize = New System.Drawing.Point(0, 0)
        Me.btnBeginAdaptive.MenuPos = New System.Drawing.Point(0, 0)
        Me.btnBeginAdaptive.Name = "btnBeginAdaptive"
        Me.btnBeginAdaptive.Radius = 6
        Me.btnBeginAdaptive.ShowBase = RibbonStyle.RibbonMenuButton.e_showbase.Yes
        Me.btnBeginAdaptive.Size = New System.Drawing.Size(120, 42)
        Me.btnBeginAdaptive.SplitButton = RibbonStyle.RibbonMenuButton.e_splitbutton.No
        Me.btnBeginAdaptive.SplitDistance = 0
        Me.btnBeginAdaptive.TabIndex = 173
        Me.btnBeginAdaptive.Tag = "9999"
        Me.btnBeginAdaptive.Text = "Begin Exam"
        Me.btnBeginAdaptive.Title = ""
        Me.btnBeginAdaptive.UseVisualStyleBackColor = True
        '
        'chkAdvance
        '
        Me.chkAdvance.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkAdvance.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAdvance.Location = New System.Drawing.Point(525, 190)
        Me.chkAdvance.Margin = New System.Windows.Forms.Padding(0)
        Me.chkAdvance.Name = "chkAdvance"
        Me.chkAdvance.Size = New System.Drawing.Size(24, 19)
        Me.chkAdvance.TabIndex = 91
        Me.chkAdvance.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnlAdvanceAdaptive
        '
        Me.pnlAdvanceAdaptive.BackColor = System.Drawing.Color.LightGray
        Me.pnlAdvanceAdaptive.Controls.Add(Me.txtAdvanceWordSrc)
        Me.pnlAdvanceAdaptive.Controls.Add(Me.chkNotes)
        Me.pnlAdvanceAdaptive.Controls.Add(Me.cmbByPriority)
        Me.pnlAdvanceAdaptive.Controls.Add(Me.Label12)
        Me.pnlAdvanceAdaptive.Controls.Add(Me.Label15)
        Me.pnlAdvanceAdaptive.Controls.Add(Me.Label13)
        Me.pnlAdvanceAdaptive.Controls.Add(Me.Label10)
        Me.pnlAdvanceAdaptive.Controls.Add(Me.cmbSorting)
        Me.pnlAdvanceAdaptive.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.pnlAdvanceAdaptive.Location = New System.Drawing.Point(354, 273)
        Me.pnlAdvanceAdaptive.Name = "pnlAdvanceAdaptive"
        Me.pnlAdvanceAdaptive.Size = New System.Drawing.Size(363, 127)
        Me.pnlAdvanceAdaptive.TabIndex = 93
        '
        'txtAdvanceWordSrc
        '
        Me.txtAdvanceWordSrc.BackColor = System.Drawing.Color.White
        Me.txtAdvanceWordSrc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAdvanceWordSrc.ForeColor = System.Drawing.Color.Black
        Me.txtAdvanceWordSrc.Location = New System.Drawing.Point(228, 86)
        Me.txtAdvanceWordSrc.Name = "txtAdvanceWordSrc"
        Me.txtAdvanceWordSrc.Size = New System.Drawing.Size(125, 20)
        Me.txtAdvanceWordSrc.TabIndex = 0
        Me.txtAdvanceWordSrc.Tag = ""
        '
        'chkNotes
        '
        Me.chkNotes.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkNotes.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkNotes.Location = New System.Drawing.Point(206, 63)
        Me.chkNotes.Name = "chkNotes"
        Me.chkNotes.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkNotes.Size = New System.Drawing.Size(16, 14)
        Me.chkNotes.TabIndex = 96
        Me.chkNotes.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmbByPriority
        '
        Me.cmbByPriority.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbByPriority.Items.AddRange(New Object() {"<-Select->", "Missed in the current pass", "Not seen in the current pass", "Answered correctly in the current pass", ""})
        Me.cmbByPriority.Location = New System.Drawing.Point(153, 7)
        Me.cmbByPriority.Name = "cmbByPriority"
        Me.cmbByPriority.Size = New System.Drawing.Size(202, 21)
        Me.cmbByPriority.TabIndex = 106
        Me.cmbByPriority.Tag = ""
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Location = New System.Drawing.Point(3, 35)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(129, 13)
        Me.Label12.TabIndex = 105
        Me.Label12.Text = "Sort my questions:"
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Black
        Me.Label15.Location = New System.Drawing.Point(2, 8)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(192, 13)
        Me.Label15.TabIndex = 104
        Me.Label15.Tag = ""
        Me.Label15.Text = "Only include questions I've:"
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Black
        Me.Label13.Location = New System.Drawing.Point(2, 62)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(281, 13)
        Me.Label13.TabIndex = 102
        Me.Label13.Text = "Only include questions with user ""Notes"":"
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.Location = New System.Drawing.Point(1, 89)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(236, 16)
        Me.Label10.TabIndex = 99
        Me.Label10.Text = "Only include questions containing the words:"
        '
        'cmbSorting
        '
        Me.cmbSorting.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSorting.Items.AddRange(New Object() {"<-Select->", "In order by category", "Randomly", ""})
        Me.cmbSorting.Location = New System.Drawing.Point(153, 35)
        Me.cmbSorting.Name = "cmbSorting"
        Me.cmbSorting.Size = New System.Drawing.Size(202, 21)
        Me.cmbSorting.TabIndex = 98
        Me.cmbSorting.Tag = ""
        '
        'ChartControl1
        '
        Me.ChartControl1.BorderOptions.Color = System.Drawing.Color.Transparent
        XyDiagram1.DefaultPane.BackColor = System.Drawing.Color.Transparent
        XyDiagram1.DefaultPane.Shadow.Size = 1
        XyDiagram1.DefaultPane.Shadow.Color = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        XyDiagram1.Rotated = True
        XyDiagram1.AxisY.GridSpacing = 0.1
        XyDiagram1.AxisY.Visible = False
        XyDiagram1.AxisY.GridLines.Visible = False
        XyDiagram1.AxisY.Alignment = DevExpress.XtraCharts.AxisAlignment.Zero
        XyDiagram1.AxisY.Title.Alignment = System.Drawing.StringAlignment.Near
        XyDiagram1.AxisY.VisibleInPanesSerializable = "-1"
        XyDiagram1.AxisY.Range.SideMarginsEnabled = True
        XyDiagram1.AxisY.Range.ScrollingRange.SideMarginsEnabled = True
        XyDiagram1.AxisY.Range.AlwaysShowZeroLevel = False
        XyDiagram1.AxisY.Range.MaxValueSerializable = "1.02"
        XyDiagram1.AxisY.Range.Auto = False
        XyDiagram1.AxisY.Range.MinValueSerializable = "0"
        XyDiagram1.AxisY.GridSpacingAuto = False
        XyDiagram1.AxisY.Tickmarks.MinorVisible = False
        XyDiagram1.AxisX.GridLines.Visible = True
        XyDiagram1.AxisX.Alignment = DevExpress.XtraCharts.AxisAlignment.Zero
        XyDiagram1.AxisX.VisibleInPanesSerializable = "-1"
        XyDiagram1.AxisX.Range.SideMarginsEnabled = True
        XyDiagram1.AxisX.Range.ScrollingRange.SideMarginsEnabled = True
        XyDiagram1.AxisX.Tickmarks.MinorVisible = False
        Me.ChartControl1.Diagram = XyDiagram1
        Me.ChartControl1.FillStyle.FillMode = DevExpress.XtraCharts.FillMode.Gradient
        Me.ChartControl1.Legend.AlignmentVertical = DevExpress.XtraCharts.LegendAlignmentVertical.Center
        Me.ChartControl1.Legend.BackColor = System.Drawing.Color.White
        Me.ChartControl1.Legend.Border.Visible = False
        Me.ChartControl1.Legend.SpacingHorizontal = 0
        Me.ChartControl1.Legend.SpacingVertical = 0
        Me.ChartControl1.Legend.Shadow.Size = 1
        Me.ChartControl1.Legend.FillStyle.FillMode = DevExpress.XtraCharts.FillMode.Gradient
        Me.ChartControl1.Legend.MarkerSize = New System.Drawing.Size(25, 15)
        Me.ChartControl1.Location = New System.Drawing.Point(19, 512)
        Me.ChartControl1.Name = "ChartControl1"
        Me.ChartControl1.PaletteName = "Cram_Palette"
        Me.ChartControl1.PaletteRepository.Add("Cram_Palette", Palette1)
        FullStackedBarSeriesLabel1.OverlappingOptionsTypeName = "OverlappingOptions"
        Series1.Label = FullStackedBarSeriesLabel1
        Series1.Points.AddRange(New DevExpress.XtraCharts.SeriesPoint() {SeriesPoint1})
        Series1.SynchronizePointOptions = False
        FullStackedBarPointOptions1.PercentOptions.ValueAsPercent = False
        Series1.PointOptions = FullStackedBarPointOptions1
        FullStackedBarPointOptions2.PercentOptions.ValueAsPercent = False
        Series1.LegendPointOptions = FullStackedBarPointOptions2
        Series1.Name = "Correct"
        FullStackedBarSeriesView1.Color = System.Drawing.Color.Green
        FullStackedBarSeriesView1.BarWidth = 0.4
        FullStackedBarSeriesView1.Shadow.Visible = True
        FullStackedBarSeriesView1.Border.Visible = False
        FullStackedBarSeriesView1.FillStyle.FillMode = DevExpress.XtraCharts.FillMode.Gradient
        RectangleGradientFillOptions1.Color2 = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        RectangleGradientFillOptions1.GradientMode = DevExpress.XtraCharts.RectangleGradientMode.LeftToRight
        FullStackedBarSeriesView1.FillStyle.Options = RectangleGradientFillOptions1
        Series1.View = FullStackedBarSeriesView1
        FullStackedBarSeriesLabel2.OverlappingOptionsTypeName = "OverlappingOptions"
        FullStackedBarSeriesLabel2.FillStyle.FillMode = DevExpress.XtraCharts.FillMode.Gradient
        FullStackedBarSeriesLabel2.Font = New System.Drawing.Font("Arial", 8.0!)
        Series2.Label = FullStackedBarSeriesLabel2
        Series2.Points.AddRange(New DevExpress.XtraCharts.SeriesPoint() {SeriesPoint2})
        FullStackedBarPointOptions3.PercentOptions.ValueAsPercent = False
        Series2.PointOptions = FullStackedBarPointOptions3
        Series2.Name = "Wrong"
        FullStackedBarSeriesView2.Color = System.Drawing.Color.Firebrick
        FullStackedBarSeriesView2.BarWidth = 0.4
        FullStackedBarSeriesView2.Shadow.Visible = True
        FullStackedBarSeriesView2.Border.Color = System.Drawing.Color.White
        FullStackedBarSeriesView2.Border.Visible = False
        FullStackedBarSeriesView2.FillStyle.FillMode = DevExpress.XtraCharts.FillMode.Gradient
        RectangleGradientFillOptions2.Color2 = System.Drawing.Color.LightGray
        RectangleGradientFillOptions2.GradientMode = DevExpress.XtraCharts.RectangleGradientMode.LeftToRight
        FullStackedBarSeriesView2.FillStyle.Options = RectangleGradientFillOptions2
        Series2.View = FullStackedBarSeriesView2
        FullStackedBarSeriesLabel3.OverlappingOptionsTypeName = "OverlappingOptions"
        Series3.Label = FullStackedBarSeriesLabel3
        Series3.Points.AddRange(New DevExpress.XtraCharts.SeriesPoint() {SeriesPoint3})
        FullStackedBarPointOptions4.PercentOptions.ValueAsPercent = False
        Series3.PointOptions = FullStackedBarPointOptions4
        Series3.Name = "Not Answered"
        FullStackedBarSeriesView3.Color = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        FullStackedBarSeriesView3.BarWidth = 0.4
        FullStackedBarSeriesView3.Shadow.Visible = True
        FullStackedBarSeriesView3.Border.Visible = False
        FullStackedBarSeriesView3.FillStyle.FillMode = DevExpress.XtraCharts.FillMode.Gradient
        RectangleGradientFillOptions3.Color2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        RectangleGradientFillOptions3.GradientMode = DevExpress.XtraCharts.RectangleGradientMode.LeftToRight
        FullStackedBarSeriesView3.FillStyle.Options = RectangleGradientFillOptions3
        Series3.View = FullStackedBarSeriesView3
        Me.ChartControl1.SeriesSerializable = New DevExpress.XtraCharts.Series() {Series1, Series2, Series3}
        FullStackedBarSeriesLabel4.OverlappingOptionsTypeName = "OverlappingOptions"
        Me.ChartControl1.SeriesTemplate.Label = FullStackedBarSeriesLabel4
        Me.ChartControl1.SeriesTemplate.View = FullStackedBarSeriesView4
        Me.ChartControl1.Size = New System.Drawing.Size(707, 85)
        Me.ChartControl1.TabIndex = 96
        '
        'exTree_Adaptive
        '
        Me.exTree_Adaptive.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.exTree_Adaptive.Location = New System.Drawing.Point(13, 32)
        Me.exTree_Adaptive.Name = "exTree_Adaptive"
        Me.exTree_Adaptive.Size = New System.Drawing.Size(312, 448)
        Me.exTree_Adaptive.TabIndex = 14
        Me.exTree_Adaptive.Tag = "9999"
        Me.exTree_Adaptive.Theme = New AltaVim.WinForms.Themes.DefaultTreeViewTheme
        CType(Me.exTree_Adaptive.Theme, AltaVim.WinForms.Themes.DefaultTreeViewTheme).BackColor = System.Drawing.Color.White
        CType(Me.exTree_Adaptive.Theme, AltaVim.WinForms.Themes.DefaultTreeViewTheme).BorderColor = System.Drawing.Color.Transparent
        CType(Me.exTree_Adaptive.Theme, AltaVim.WinForms.Themes.DefaultTreeViewTheme).CollapseImage = CType(resources.GetObject("DefaultTreeViewTheme1.CollapseImage"), System.Drawing.Image)
        CType(Me.exTree_Adaptive.Theme, AltaVim.WinForms.Themes.DefaultTreeViewTheme).ExpandImage = CType(resources.GetObject("DefaultTreeViewTheme1.ExpandImage"), System.Drawing.Image)
        CType(Me.exTree_Adaptive.Theme, AltaVim.WinForms.Themes.DefaultTreeViewTheme).LineDashStyle = System.Drawing.Drawing2D.DashStyle.Dot
        CType(Me.exTree_Adaptive.Theme, AltaVim.WinForms.Themes.DefaultTreeViewTheme).NodeBackColor = System.Drawing.Color.White
        CType(Me.exTree_Adaptive.Theme, AltaVim.WinForms.Themes.DefaultTreeViewTheme).NodeBorderColor = System.Drawing.Color.White
        CType(Me.exTree_Adaptive.Theme, AltaVim.WinForms.Themes.DefaultTreeViewTheme).SelectedNodeForeColor = System.Drawing.Color.White
        CType(Me.exTree_Adaptive.Theme, AltaVim.WinForms.Themes.DefaultTreeViewTheme).Tree = Me.exTree_Adaptive
        '
        'lblAdaptiveCount
        '
        Me.lblAdaptiveCount.BackColor = System.Drawing.Color.Transparent
        Me.lblAdaptiveCount.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAdaptiveCount.ForeColor = System.Drawing.Color.SteelBlue
        Me.lblAdaptiveCount.Location = New System.Drawing.Point(518, 72)
        Me.lblAdaptiveCount.Name = "lblAdaptiveCount"
        Me.lblAdaptiveCount.Size = New System.Drawing.Size(55, 20)
        Me.lblAdaptiveCount.TabIndex = 10
        Me.lblAdaptiveCount.Text = "325"
        Me.lblAdaptiveCount.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'trkAdaptive
        '
        Me.trkAdaptive.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.trkAdaptive.Cursor = System.Windows.Forms.Cursors.Hand
        Me.trkAdaptive.Location = New System.Drawing.Point(395, 106)
        Me.trkAdaptive.Maximum = 325
        Me.trkAdaptive.Name = "trkAdaptive"
        Me.trkAdaptive.Size = New System.Drawing.Size(277, 42)
        Me.trkAdaptive.TabIndex = 9
        Me.trkAdaptive.TickFrequency = 0
        Me.trkAdaptive.TickStyle = System.Windows.Forms.TickStyle.TopLeft
        Me.trkAdaptive.Value = 30
        '
        'pnlHolder_Home
        '
        Me.pnlHolder_Home.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.pnlHolder_Home.BackgroundImage = CType(resources.GetObject("pnlHolder_Home.BackgroundImage"), System.Drawing.Image)
        Me.pnlHolder_Home.Controls.Add(Me.htmlui_Home)
        Me.pnlHolder_Home.Location = New System.Drawing.Point(148, 62)
        Me.pnlHolder_Home.Name = "pnlHolder_Home"
        Me.pnlHolder_Home.Size = New System.Drawing.Size(733, 670)
        Me.pnlHolder_Home.TabIndex = 112
        '
        'htmlui_Home
        '
        Me.htmlui_Home.AutoScroll = True
        Me.htmlui_Home.AutoScrollMinSize = New System.Drawing.Size(686, 576)
        Me.htmlui_Home.BackColor = System.Drawing.Color.White
        Me.htmlui_Home.EnableMultithreading = False
        Me.htmlui_Home.ForeColor = System.Drawing.SystemColors.ControlText
        Me.htmlui_Home.IsOriginalTextCached = True
        Me.htmlui_Home.Location = New System.Drawing.Point(16, 10)
        Me.htmlui_Home.Name = "htmlui_Home"
        Me.htmlui_Home.ShowTitle = False
        Me.htmlui_Home.Size = New System.Drawing.Size(712, 591)
        Me.htmlui_Home.StartupDocument = ""
        Me.htmlui_Home.StartupFolder = ""
        Me.htmlui_Home.TabIndex = 4
        Me.htmlui_Home.Text = "<html/>"
        '
        'pnlHolder_Pretest
        '
        Me.pnlHolder_Pretest.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.pnlHolder_Pretest.BackgroundImage = CType(resources.GetObject("pnlHolder_Pretest.BackgroundImage"), System.Drawing.Image)
        Me.pnlHolder_Pretest.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.pnlHolder_Pretest.Controls.Add(Me.btnPrint)
        Me.pnlHolder_Pretest.Controls.Add(Me.btnBegin)
        Me.pnlHolder_Pretest.Controls.Add(Me.lblPretestCount)
        Me.pnlHolder_Pretest.Controls.Add(Me.pnlPretest)
        Me.pnlHolder_Pretest.Location = New System.Drawing.Point(340, 0)
        Me.pnlHolder_Pretest.Name = "pnlHolder_Pretest"
        Me.pnlHolder_Pretest.Size = New System.Drawing.Size(738, 621)
        Me.pnlHolder_Pretest.TabIndex = 105
        '
        'btnPrint
        '
        Me.btnPrint.BackColor = System.Drawing.Color.Transparent
        Me.btnPrint.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPrint.Image = Global.AldaLin.My.Resources.Resources.printer
        Me.btnPrint.Location = New System.Drawing.Point(712, 148)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(16, 16)
        Me.btnPrint.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.btnPrint.TabIndex = 2
        Me.btnPrint.TabStop = False
        Me.btnPrint.Tag = "9999"
        '
        'btnBegin
        '
        Me.btnBegin.Arrow = RibbonStyle.RibbonMenuButton.e_arrow.None
        Me.btnBegin.BackColor = System.Drawing.Color.Transparent
        Me.btnBegin.ColorBase = System.Drawing.Color.FromArgb(CType(CType(186, Byte), Integer), CType(CType(209, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.btnBegin.ColorBaseStroke = System.Drawing.Color.FromArgb(CType(CType(152, Byte), Integer), CType(CType(187, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.btnBegin.ColorOn = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(78, Byte), Integer))
        Me.btnBegin.ColorOnStroke = System.Drawing.Color.FromArgb(CType(CType(196, Byte), Integer), CType(CType(177, Byte), Integer), CType(CType(118, Byte), Integer))
        Me.btnBegin.ColorPress = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnBegin.ColorPressStroke = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnBegin.FadingSpeed = 20
        Me.btnBegin.FlatAppearance.BorderSize = 0
        Me.btnBegin.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnBegin.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBegin.ForeColor = System.Drawing.Color.DarkBlue
        Me.btnBegin.GroupPos = RibbonStyle.RibbonMenuButton.e_groupPos.None
        Me.btnBegin.Image = Global.AldaLin.My.Resources.Resources.button_launch_big
        Me.btnBegin.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnBegin.ImageLocation = RibbonStyle.RibbonMenuButton.e_imagelocation.Right
        Me.btnBegin.ImageOffset = 4
        Me.btnBegin.IsPressed = False
        Me.btnBegin.KeepPress = False
        Me.btnBegin.Location = New System.Drawing.Point(571, 50)
        Me.btnBegin.MaxImageSize = New System.Drawing.Point(0, 0)
        Me.btnBegin.MenuPos = New System.Drawing.Point(0, 0)
        Me.btnBegin.Name = "btnBegin"
        Me.btnBegin.Radius = 6
        Me.btnBegin.ShowBase = RibbonStyle.RibbonMenuButton.e_showbase.Yes
        Me.btnBegin.Size = New System.Drawing.Size(118, 41)
        Me.btnBegin.SplitButton = RibbonStyle.RibbonMenuButton.e_splitbutton.No
        Me.btnBegin.SplitDistance = 0
        Me.btnBegin.TabIndex = 172
        Me.btnBegin.Tag = "9999"
        Me.btnBegin.Text = "Begin Exam"
        Me.btnBegin.Title = ""
        Me.btnBegin.UseVisualStyleBackColor = True
        '
        'lblPretestCount
        '
        Me.lblPretestCount.BackColor = System.Drawing.Color.Transparent
        Me.lblPretestCount.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPretestCount.ForeColor = System.Drawing.Color.SteelBlue
        Me.lblPretestCount.Location = New System.Drawing.Point(201, 51)
        Me.lblPretestCount.Name = "lblPretestCount"
        Me.lblPretestCount.Size = New System.Drawing.Size(45, 16)
        Me.lblPretestCount.TabIndex = 7
        Me.lblPretestCount.Text = "72"
        Me.lblPretestCount.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pnlPretest
        '
        Me.pnlPretest.BackColor = System.Drawing.Color.White
        Me.pnlPretest.Controls.Add(Me.htmlui_Pretest)
        Me.pnlPretest.Location = New System.Drawing.Point(16, 168)
        Me.pnlPretest.Name = "pnlPretest"
        Me.pnlPretest.Size = New System.Drawing.Size(712, 432)
        Me.pnlPretest.TabIndex = 0
        Me.pnlPretest.Tag = "9999"
        '
        'htmlui_Pretest
        '
        Me.htmlui_Pretest.AutoScroll = True
        Me.htmlui_Pretest.AutoScrollMinSize = New System.Drawing.Size(686, 417)
        Me.htmlui_Pretest.BackColor = System.Drawing.Color.White
        Me.htmlui_Pretest.Dock = System.Windows.Forms.DockStyle.Fill
        Me.htmlui_Pretest.EnableMultithreading = False
        Me.htmlui_Pretest.ForeColor = System.Drawing.SystemColors.ControlText
        Me.htmlui_Pretest.IsOriginalTextCached = False
        Me.htmlui_Pretest.Location = New System.Drawing.Point(0, 0)
        Me.htmlui_Pretest.Name = "htmlui_Pretest"
        Me.htmlui_Pretest.ShowTitle = False
        Me.htmlui_Pretest.Size = New System.Drawing.Size(712, 432)
        Me.htmlui_Pretest.StartupDocument = ""
        Me.htmlui_Pretest.StartupFolder = ""
        Me.htmlui_Pretest.TabIndex = 5
        Me.htmlui_Pretest.Tag = ""
        Me.htmlui_Pretest.Text = resources.GetString("htmlui_Pretest.Text")
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Font = New System.Drawing.Font("Verdana", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(-224, 299)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(179, 16)
        Me.Label17.TabIndex = 104
        Me.Label17.Text = "Make this my default mode:"
        '
        'tmrHistoryChartBuild
        '
        Me.tmrHistoryChartBuild.Interval = 40
        '
        'btnSimExam
        '
        Me.btnSimExam.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSimExam.Image = Global.AldaLin.My.Resources.Resources.SimExam_Off
        Me.btnSimExam.Location = New System.Drawing.Point(17, 414)
        Me.btnSimExam.Name = "btnSimExam"
        Me.btnSimExam.Size = New System.Drawing.Size(138, 86)
        Me.btnSimExam.TabIndex = 108
        Me.btnSimExam.TabStop = False
        Me.btnSimExam.Tag = "9999"
        '
        'btnPretest
        '
        Me.btnPretest.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPretest.Image = Global.AldaLin.My.Resources.Resources.Pretest_Off
        Me.btnPretest.Location = New System.Drawing.Point(17, 153)
        Me.btnPretest.Name = "btnPretest"
        Me.btnPretest.Size = New System.Drawing.Size(138, 86)
        Me.btnPretest.TabIndex = 111
        Me.btnPretest.TabStop = False
        Me.btnPretest.Tag = "9999"
        '
        'btnHome
        '
        Me.btnHome.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnHome.Image = Global.AldaLin.My.Resources.Resources.Home_On
        Me.btnHome.Location = New System.Drawing.Point(17, 66)
        Me.btnHome.Name = "btnHome"
        Me.btnHome.Size = New System.Drawing.Size(138, 86)
        Me.btnHome.TabIndex = 107
        Me.btnHome.TabStop = False
        Me.btnHome.Tag = "9999"
        '
        'btnSimExercises
        '
        Me.btnSimExercises.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSimExercises.Image = Global.AldaLin.My.Resources.Resources.SimExer_Off
        Me.btnSimExercises.Location = New System.Drawing.Point(17, 327)
        Me.btnSimExercises.Name = "btnSimExercises"
        Me.btnSimExercises.Size = New System.Drawing.Size(138, 86)
        Me.btnSimExercises.TabIndex = 109
        Me.btnSimExercises.TabStop = False
        Me.btnSimExercises.Tag = "9999"
        '
        'btnAdaptive
        '
        Me.btnAdaptive.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAdaptive.Image = Global.AldaLin.My.Resources.Resources.ADrill_Off
        Me.btnAdaptive.Location = New System.Drawing.Point(17, 240)
        Me.btnAdaptive.Name = "btnAdaptive"
        Me.btnAdaptive.Size = New System.Drawing.Size(138, 86)
        Me.btnAdaptive.TabIndex = 110
        Me.btnAdaptive.TabStop = False
        Me.btnAdaptive.Tag = "9999"
        '
        'ribbonMenu_Exam
        '
        Me.ribbonMenu_Exam.Arrow = RibbonStyle.RibbonMenuButton.e_arrow.ToDown
        Me.ribbonMenu_Exam.BackColor = System.Drawing.Color.Transparent
        Me.ribbonMenu_Exam.ColorBase = System.Drawing.Color.FromArgb(CType(CType(135, Byte), Integer), CType(CType(172, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.ribbonMenu_Exam.ColorBaseStroke = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(52, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.ribbonMenu_Exam.ColorOn = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(78, Byte), Integer))
        Me.ribbonMenu_Exam.ColorOnStroke = System.Drawing.Color.FromArgb(CType(CType(196, Byte), Integer), CType(CType(177, Byte), Integer), CType(CType(118, Byte), Integer))
        Me.ribbonMenu_Exam.ColorPress = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ribbonMenu_Exam.ColorPressStroke = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ribbonMenu_Exam.ContextMenuStrip = Me.FileMenuStrip
        Me.ribbonMenu_Exam.FadingSpeed = 20
        Me.ribbonMenu_Exam.FlatAppearance.BorderSize = 0
        Me.ribbonMenu_Exam.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ribbonMenu_Exam.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ribbonMenu_Exam.ForeColor = System.Drawing.Color.DarkBlue
        Me.ribbonMenu_Exam.GroupPos = RibbonStyle.RibbonMenuButton.e_groupPos.None
        Me.ribbonMenu_Exam.Image = Global.AldaLin.My.Resources.Resources.document_open
        Me.ribbonMenu_Exam.ImageLocation = RibbonStyle.RibbonMenuButton.e_imagelocation.Left
        Me.ribbonMenu_Exam.ImageOffset = 2
        Me.ribbonMenu_Exam.IsPressed = False
        Me.ribbonMenu_Exam.KeepPress = False
        Me.ribbonMenu_Exam.Location = New System.Drawing.Point(6, 12)
        Me.ribbonMenu_Exam.MaxImageSize = New System.Drawing.Point(0, 0)
        Me.ribbonMenu_Exam.MenuPos = New System.Drawing.Point(0, 0)
        Me.ribbonMenu_Exam.Name = "ribbonMenu_Exam"
        Me.ribbonMenu_Exam.Radius = 4
        Me.ribbonMenu_Exam.ShowBase = RibbonStyle.RibbonMenuButton.e_showbase.Yes
        Me.ribbonMenu_Exam.Size = New System.Drawing.Size(74, 24)
        Me.ribbonMenu_Exam.SplitButton = RibbonStyle.RibbonMenuButton.e_splitbutton.No
        Me.ribbonMenu_Exam.SplitDistance = 14
        Me.ribbonMenu_Exam.TabIndex = 169
        Me.ribbonMenu_Exam.Tag = "9999"
        Me.ribbonMenu_Exam.Text = "File"
        Me.ribbonMenu_Exam.Title = ""
        Me.ribbonMenu_Exam.UseVisualStyleBackColor = True
        '
        'FileMenuStrip
        '
        Me.FileMenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ChangeExamsToolStripMenuItem, Me.CheckForUpdatesToolStripMenuItem, Me.ChangeUserToolStripMenuItem, Me.EditCurrentUserToolStripMenuItem, Me.ExitToolStripMenuItem})
        Me.FileMenuStrip.Name = "FileMenuStrip"
        Me.FileMenuStrip.Size = New System.Drawing.Size(174, 114)
        '
        'ChangeExamsToolStripMenuItem
        '
        Me.ChangeExamsToolStripMenuItem.Image = Global.AldaLin.My.Resources.Resources.file_change_exams
        Me.ChangeExamsToolStripMenuItem.Name = "ChangeExamsToolStripMenuItem"
        Me.ChangeExamsToolStripMenuItem.Size = New System.Drawing.Size(173, 22)
        Me.ChangeExamsToolStripMenuItem.Text = "Change Exams"
        '
        'CheckForUpdatesToolStripMenuItem
        '
        Me.CheckForUpdatesToolStripMenuItem.Image = Global.AldaLin.My.Resources.Resources.file_check_for_updates
        Me.CheckForUpdatesToolStripMenuItem.Name = "CheckForUpdatesToolStripMenuItem"
        Me.CheckForUpdatesToolStripMenuItem.Size = New System.Drawing.Size(173, 22)
        Me.CheckForUpdatesToolStripMenuItem.Text = "Check for updates"
        '
        'ChangeUserToolStripMenuItem
        '
        Me.ChangeUserToolStripMenuItem.Image = Global.AldaLin.My.Resources.Resources.file_change_user
        Me.ChangeUserToolStripMenuItem.Name = "ChangeUserToolStripMenuItem"
        Me.ChangeUserToolStripMenuItem.Size = New System.Drawing.Size(173, 22)
        Me.ChangeUserToolStripMenuItem.Text = "Change User"
        '
        'EditCurrentUserToolStripMenuItem
        '
        Me.EditCurrentUserToolStripMenuItem.Image = Global.AldaLin.My.Resources.Resources.file_edit_current_user
        Me.EditCurrentUserToolStripMenuItem.Name = "EditCurrentUserToolStripMenuItem"
        Me.EditCurrentUserToolStripMenuItem.Size = New System.Drawing.Size(173, 22)
        Me.EditCurrentUserToolStripMenuItem.Text = "Edit Current User"
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Image = Global.AldaLin.My.Resources.Resources.file_exit
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(173, 22)
        Me.ExitToolStripMenuItem.Text = "Exit"
        '
        'ribbonMenu_Question
        '
        Me.ribbonMenu_Question.Arrow = RibbonStyle.RibbonMenuButton.e_arrow.ToDown
        Me.ribbonMenu_Question.BackColor = System.Drawing.Color.Transparent
        Me.ribbonMenu_Question.ColorBase = System.Drawing.Color.FromArgb(CType(CType(135, Byte), Integer), CType(CType(172, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.ribbonMenu_Question.ColorBaseStroke = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(52, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.ribbonMenu_Question.ColorOn = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(78, Byte), Integer))
        Me.ribbonMenu_Question.ColorOnStroke = System.Drawing.Color.FromArgb(CType(CType(196, Byte), Integer), CType(CType(177, Byte), Integer), CType(CType(118, Byte), Integer))
        Me.ribbonMenu_Question.ColorPress = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ribbonMenu_Question.ColorPressStroke = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ribbonMenu_Question.ContextMenuStrip = Me.HistoryMenuStrip
        Me.ribbonMenu_Question.FadingSpeed = 20
        Me.ribbonMenu_Question.FlatAppearance.BorderSize = 0
        Me.ribbonMenu_Question.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ribbonMenu_Question.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ribbonMenu_Question.ForeColor = System.Drawing.Color.DarkBlue
        Me.ribbonMenu_Question.GroupPos = RibbonStyle.RibbonMenuButton.e_groupPos.None
        Me.ribbonMenu_Question.Image = Global.AldaLin.My.Resources.Resources.history
        Me.ribbonMenu_Question.ImageLocation = RibbonStyle.RibbonMenuButton.e_imagelocation.Left
        Me.ribbonMenu_Question.ImageOffset = 2
        Me.ribbonMenu_Question.IsPressed = False
        Me.ribbonMenu_Question.KeepPress = False
        Me.ribbonMenu_Question.Location = New System.Drawing.Point(83, 12)
        Me.ribbonMenu_Question.MaxImageSize = New System.Drawing.Point(0, 0)
        Me.ribbonMenu_Question.MenuPos = New System.Drawing.Point(0, 0)
        Me.ribbonMenu_Question.Name = "ribbonMenu_Question"
        Me.ribbonMenu_Question.Radius = 4
        Me.ribbonMenu_Question.ShowBase = RibbonStyle.RibbonMenuButton.e_showbase.Yes
        Me.ribbonMenu_Question.Size = New System.Drawing.Size(96, 24)
        Me.ribbonMenu_Question.SplitButton = RibbonStyle.RibbonMenuButton.e_splitbutton.No
        Me.ribbonMenu_Question.SplitDistance = 14
        Me.ribbonMenu_Question.TabIndex = 171
        Me.ribbonMenu_Question.Tag = "9999"
        Me.ribbonMenu_Question.Text = "History"
        Me.ribbonMenu_Question.Title = ""
        Me.ribbonMenu_Question.UseVisualStyleBackColor = True
        '
        'HistoryMenuStrip
        '
        Me.HistoryMenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HistoricalAnalysisToolStripMenuItem1, Me.ClearHistoryToolStripMenuItem1, Me.PretestAssessmentToolStripMenuItem, Me.SimulatedExamResultsToolStripMenuItem, Me.ExportHistoryToolStripMenuItem, Me.ImportHistoryToolStripMenuItem})
        Me.HistoryMenuStrip.Name = "HistoryMenuStrip"
        Me.HistoryMenuStrip.Size = New System.Drawing.Size(206, 136)
        '
        'HistoricalAnalysisToolStripMenuItem1
        '
        Me.HistoricalAnalysisToolStripMenuItem1.Image = Global.AldaLin.My.Resources.Resources.historical_16
        Me.HistoricalAnalysisToolStripMenuItem1.Name = "HistoricalAnalysisToolStripMenuItem1"
        Me.HistoricalAnalysisToolStripMenuItem1.Size = New System.Drawing.Size(205, 22)
        Me.HistoricalAnalysisToolStripMenuItem1.Text = "Historical Analysis"
        '
        'ClearHistoryToolStripMenuItem1
        '
        Me.ClearHistoryToolStripMenuItem1.Image = Global.AldaLin.My.Resources.Resources.history_clear_history
        Me.ClearHistoryToolStripMenuItem1.Name = "ClearHistoryToolStripMenuItem1"
        Me.ClearHistoryToolStripMenuItem1.Size = New System.Drawing.Size(205, 22)
        Me.ClearHistoryToolStripMenuItem1.Text = "Clear History"
        '
        'PretestAssessmentToolStripMenuItem
        '
        Me.PretestAssessmentToolStripMenuItem.Image = Global.AldaLin.My.Resources.Resources.history_pretest_assessment
        Me.PretestAssessmentToolStripMenuItem.Name = "PretestAssessmentToolStripMenuItem"
        Me.PretestAssessmentToolStripMenuItem.Size = New System.Drawing.Size(205, 22)
        Me.PretestAssessmentToolStripMenuItem.Text = "Print Pretest Assessment"
        '
        'SimulatedExamResultsToolStripMenuItem
        '
        Me.SimulatedExamResultsToolStripMenuItem.Image = Global.AldaLin.My.Resources.Resources.history_simulated_exam_results
        Me.SimulatedExamResultsToolStripMenuItem.Name = "SimulatedExamResultsToolStripMenuItem"
        Me.SimulatedExamResultsToolStripMenuItem.Size = New System.Drawing.Size(205, 22)
        Me.SimulatedExamResultsToolStripMenuItem.Text = "Simulated Exam Results"
        '
        'ExportHistoryToolStripMenuItem
        '
        Me.ExportHistoryToolStripMenuItem.Image = Global.AldaLin.My.Resources.Resources.export
        Me.ExportHistoryToolStripMenuItem.Name = "ExportHistoryToolStripMenuItem"
        Me.ExportHistoryToolStripMenuItem.Size = New System.Drawing.Size(205, 22)
        Me.ExportHistoryToolStripMenuItem.Text = "Export History"
        '
        'ImportHistoryToolStripMenuItem
        '
        Me.ImportHistoryToolStripMenuItem.Image = Global.AldaLin.My.Resources.Resources.import
        Me.ImportHistoryToolStripMenuItem.Name = "ImportHistoryToolStripMenuItem"
        Me.ImportHistoryToolStripMenuItem.Size = New System.Drawing.Size(205, 22)
        Me.ImportHistoryToolStripMenuItem.Text = "Import History"
        '
        'ribbonMenu_Notes
        '
        Me.ribbonMenu_Notes.Arrow = RibbonStyle.RibbonMenuButton.e_arrow.ToDown
        Me.ribbonMenu_Notes.BackColor = System.Drawing.Color.Transparent
        Me.ribbonMenu_Notes.ColorBase = System.Drawing.Color.FromArgb(CType(CType(135, Byte), Integer), CType(CType(172, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.ribbonMenu_Notes.ColorBaseStroke = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(52, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.ribbonMenu_Notes.ColorOn = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(78, Byte), Integer))
        Me.ribbonMenu_Notes.ColorOnStroke = System.Drawing.Color.FromArgb(CType(CType(196, Byte), Integer), CType(CType(177, Byte), Integer), CType(CType(118, Byte), Integer))
        Me.ribbonMenu_Notes.ColorPress = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ribbonMenu_Notes.ColorPressStroke = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ribbonMenu_Notes.ContextMenuStrip = Me.ViewMenuStrip
        Me.ribbonMenu_Notes.FadingSpeed = 20
        Me.ribbonMenu_Notes.FlatAppearance.BorderSize = 0
        Me.ribbonMenu_Notes.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ribbonMenu_Notes.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ribbonMenu_Notes.ForeColor = System.Drawing.Color.DarkBlue
        Me.ribbonMenu_Notes.GroupPos = RibbonStyle.RibbonMenuButton.e_groupPos.None
        Me.ribbonMenu_Notes.Image = Global.AldaLin.My.Resources.Resources.view
        Me.ribbonMenu_Notes.ImageLocation = RibbonStyle.RibbonMenuButton.e_imagelocation.Left
        Me.ribbonMenu_Notes.ImageOffset = 2
        Me.ribbonMenu_Notes.IsPressed = False
        Me.ribbonMenu_Notes.KeepPress = False
        Me.ribbonMenu_Notes.Location = New System.Drawing.Point(182, 12)
        Me.ribbonMenu_Notes.MaxImageSize = New System.Drawing.Point(0, 0)
        Me.ribbonMenu_Notes.MenuPos = New System.Drawing.Point(0, 0)
        Me.ribbonMenu_Notes.Name = "ribbonMenu_Notes"
        Me.ribbonMenu_Notes.Radius = 4
        Me.ribbonMenu_Notes.ShowBase = RibbonStyle.RibbonMenuButton.e_showbase.Yes
        Me.ribbonMenu_Notes.Size = New System.Drawing.Size(86, 24)
        Me.ribbonMenu_Notes.SplitButton = RibbonStyle.RibbonMenuButton.e_splitbutton.No
        Me.ribbonMenu_Notes.SplitDistance = 14
        Me.ribbonMenu_Notes.TabIndex = 170
        Me.ribbonMenu_Notes.Tag = "9999"
        Me.ribbonMenu_Notes.Text = "View"
        Me.ribbonMenu_Notes.Title = ""
        Me.ribbonMenu_Notes.UseVisualStyleBackColor = True
        '
        'ViewMenuStrip
        '
        Me.ViewMenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AllNotesToolStripMenuItem})
        Me.ViewMenuStrip.Name = "ViewMenuStrip"
        Me.ViewMenuStrip.Size = New System.Drawing.Size(128, 26)
        '
        'AllNotesToolStripMenuItem
        '
        Me.AllNotesToolStripMenuItem.Image = Global.AldaLin.My.Resources.Resources.vies_all_notes
        Me.AllNotesToolStripMenuItem.Name = "AllNotesToolStripMenuItem"
        Me.AllNotesToolStripMenuItem.Size = New System.Drawing.Size(127, 22)
        Me.AllNotesToolStripMenuItem.Text = "All Notes"
        '
        'ribbonMenu_Help
        '
        Me.ribbonMenu_Help.Arrow = RibbonStyle.RibbonMenuButton.e_arrow.ToDown
        Me.ribbonMenu_Help.BackColor = System.Drawing.Color.Transparent
        Me.ribbonMenu_Help.ColorBase = System.Drawing.Color.FromArgb(CType(CType(135, Byte), Integer), CType(CType(172, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.ribbonMenu_Help.ColorBaseStroke = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(52, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.ribbonMenu_Help.ColorOn = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(78, Byte), Integer))
        Me.ribbonMenu_Help.ColorOnStroke = System.Drawing.Color.FromArgb(CType(CType(196, Byte), Integer), CType(CType(177, Byte), Integer), CType(CType(118, Byte), Integer))
        Me.ribbonMenu_Help.ColorPress = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ribbonMenu_Help.ColorPressStroke = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ribbonMenu_Help.ContextMenuStrip = Me.HelpMenuStrip
        Me.ribbonMenu_Help.FadingSpeed = 20
        Me.ribbonMenu_Help.FlatAppearance.BorderSize = 0
        Me.ribbonMenu_Help.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ribbonMenu_Help.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ribbonMenu_Help.ForeColor = System.Drawing.Color.DarkBlue
        Me.ribbonMenu_Help.GroupPos = RibbonStyle.RibbonMenuButton.e_groupPos.None
        Me.ribbonMenu_Help.Image = Global.AldaLin.My.Resources.Resources.help
        Me.ribbonMenu_Help.ImageLocation = RibbonStyle.RibbonMenuButton.e_imagelocation.Left
        Me.ribbonMenu_Help.ImageOffset = 2
        Me.ribbonMenu_Help.IsPressed = False
        Me.ribbonMenu_Help.KeepPress = False
        Me.ribbonMenu_Help.Location = New System.Drawing.Point(272, 12)
        Me.ribbonMenu_Help.MaxImageSize = New System.Drawing.Point(0, 0)
        Me.ribbonMenu_Help.MenuPos = New System.Drawing.Point(0, 0)
        Me.ribbonMenu_Help.Name = "ribbonMenu_Help"
        Me.ribbonMenu_Help.Radius = 4
        Me.ribbonMenu_Help.ShowBase = RibbonStyle.RibbonMenuButton.e_showbase.Yes
        Me.ribbonMenu_Help.Size = New System.Drawing.Size(82, 24)
        Me.ribbonMenu_Help.SplitButton = RibbonStyle.RibbonMenuButton.e_splitbutton.No
        Me.ribbonMenu_Help.SplitDistance = 14
        Me.ribbonMenu_Help.TabIndex = 172
        Me.ribbonMenu_Help.Tag = "9999"
        Me.ribbonMenu_Help.Text = "Help"
        Me.ribbonMenu_Help.Title = ""
        Me.ribbonMenu_Help.UseVisualStyleBackColor = True
        '
        'HelpMenuStrip
        '
        Me.HelpMenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FeatureTourToolStripMenuItem, Me.HelpToolStripMenuItem, Me.AboutToolStripMenuItem, Me.ContactUsToolStripMenuItem})
        Me.HelpMenuStrip.Name = "HelpMenuStrip"
        Me.HelpMenuStrip.Size = New System.Drawing.Size(149, 92)
        '
        'FeatureTourToolStripMenuItem
        '
        Me.FeatureTourToolStripMenuItem.Image = Global.AldaLin.My.Resources.Resources.document
        Me.FeatureTourToolStripMenuItem.Name = "FeatureTourToolStripMenuItem"
        Me.FeatureTourToolStripMenuItem.Size = New System.Drawing.Size(148, 22)
        Me.FeatureTourToolStripMenuItem.Text = "Feature Tour"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.Image = Global.AldaLin.My.Resources.Resources.help_help
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(148, 22)
        Me.HelpToolStripMenuItem.Text = "Help"
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Image = Global.AldaLin.My.Resources.Resources.help_about
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(148, 22)
        Me.AboutToolStripMenuItem.Text = "About"
        '
        'ContactUsToolStripMenuItem
        '
        Me.ContactUsToolStripMenuItem.Image = Global.AldaLin.My.Resources.Resources.help_contact_us
        Me.ContactUsToolStripMenuItem.Name = "ContactUsToolStripMenuItem"
        Me.ContactUsToolStripMenuItem.Size = New System.Drawing.Size(148, 22)
        Me.ContactUsToolStripMenuItem.Text = "Contact Us"
        '
        'pnlHolder_SimulatedExam
        '
        Me.pnlHolder_SimulatedExam.BackgroundImage = CType(resources.GetObject("pnlHolder_SimulatedExam.BackgroundImage"), System.Drawing.Image)
        Me.pnlHolder_SimulatedExam.Controls.Add(Me.cmbSimTitle)
        Me.pnlHolder_SimulatedExam.Controls.Add(Me.lblHideXXXSim)
        Me.pnlHolder_SimulatedExam.Controls.Add(Me.btnPrintSim)
        Me.pnlHolder_SimulatedExam.Controls.Add(Me.htmlui_SimulatedResults)
        Me.pnlHolder_SimulatedExam.Controls.Add(Me.lblSimExamTimeLimit)
        Me.pnlHolder_SimulatedExam.Controls.Add(Me.lblSimCount)
        Me.pnlHolder_SimulatedExam.Controls.Add(Me.lstSimIndex)
        Me.pnlHolder_SimulatedExam.Controls.Add(Me.btnBeginSimExam)
        Me.pnlHolder_SimulatedExam.Location = New System.Drawing.Point(175, 62)
        Me.pnlHolder_SimulatedExam.Name = "pnlHolder_SimulatedExam"
        Me.pnlHolder_SimulatedExam.Size = New System.Drawing.Size(743, 618)
        Me.pnlHolder_SimulatedExam.TabIndex = 173
        '
        'cmbSimTitle
        '
        Me.cmbSimTitle.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSimTitle.FormattingEnabled = True
        Me.cmbSimTitle.Location = New System.Drawing.Point(164, 49)
        Me.cmbSimTitle.Name = "cmbSimTitle"
        Me.cmbSimTitle.Size = New System.Drawing.Size(191, 21)
        Me.cmbSimTitle.TabIndex = 0
        '
        'lblHideXXXSim
        '
        Me.lblHideXXXSim.Location = New System.Drawing.Point(49, 43)
        Me.lblHideXXXSim.Name = "lblHideXXXSim"
        Me.lblHideXXXSim.Size = New System.Drawing.Size(316, 30)
        Me.lblHideXXXSim.TabIndex = 184
        '
        'btnPrintSim
        '
        Me.btnPrintSim.BackColor = System.Drawing.Color.Transparent
        Me.btnPrintSim.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPrintSim.Image = Global.AldaLin.My.Resources.Resources.printer
        Me.btnPrintSim.Location = New System.Drawing.Point(714, 148)
        Me.btnPrintSim.Name = "btnPrintSim"
        Me.btnPrintSim.Size = New System.Drawing.Size(16, 16)
        Me.btnPrintSim.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.btnPrintSim.TabIndex = 183
        Me.btnPrintSim.TabStop = False
        Me.btnPrintSim.Tag = "9999"
        '
        'htmlui_SimulatedResults
        '
        Me.htmlui_SimulatedResults.AutoScroll = True
        Me.htmlui_SimulatedResults.AutoScrollMinSize = New System.Drawing.Size(674, 416)
        Me.htmlui_SimulatedResults.BackColor = System.Drawing.Color.White
        Me.htmlui_SimulatedResults.Controls.Add(Me.chartHistByChapter)
        Me.htmlui_SimulatedResults.EnableMultithreading = False
        Me.htmlui_SimulatedResults.ForeColor = System.Drawing.SystemColors.ControlText
        Me.htmlui_SimulatedResults.IsOriginalTextCached = False
        Me.htmlui_SimulatedResults.Location = New System.Drawing.Point(20, 170)
        Me.htmlui_SimulatedResults.Name = "htmlui_SimulatedResults"
        Me.htmlui_SimulatedResults.ShowTitle = False
        Me.htmlui_SimulatedResults.Size = New System.Drawing.Size(700, 431)
        Me.htmlui_SimulatedResults.StartupDocument = ""
        Me.htmlui_SimulatedResults.StartupFolder = ""
        Me.htmlui_SimulatedResults.TabIndex = 182
        Me.htmlui_SimulatedResults.Text = resources.GetString("htmlui_SimulatedResults.Text")
        '
        'chartHistByChapter
        '
        Me.chartHistByChapter.BorderOptions.Color = System.Drawing.Color.Transparent
        XyDiagram2.DefaultPane.BackColor = System.Drawing.Color.Transparent
        XyDiagram2.DefaultPane.Shadow.Size = 1
        XyDiagram2.DefaultPane.Shadow.Color = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        XyDiagram2.Rotated = True
        XyDiagram2.AxisY.GridSpacing = 0.1
        XyDiagram2.AxisY.Visible = False
        XyDiagram2.AxisY.GridLines.Visible = False
        XyDiagram2.AxisY.Alignment = DevExpress.XtraCharts.AxisAlignment.Zero
        XyDiagram2.AxisY.Title.Alignment = System.Drawing.StringAlignment.Near
        XyDiagram2.AxisY.VisibleInPanesSerializable = "-1"
        XyDiagram2.AxisY.Range.SideMarginsEnabled = True
        XyDiagram2.AxisY.Range.ScrollingRange.SideMarginsEnabled = True
        XyDiagram2.AxisY.Range.AlwaysShowZeroLevel = False
        XyDiagram2.AxisY.Range.MaxValueSerializable = "1.02"
        XyDiagram2.AxisY.Range.Auto = False
        XyDiagram2.AxisY.Range.MinValueSerializable = "0"
        XyDiagram2.AxisY.GridSpacingAuto = False
        XyDiagram2.AxisY.Tickmarks.MinorVisible = False
        XyDiagram2.AxisX.Visible = False
        XyDiagram2.AxisX.GridLines.Visible = True
        XyDiagram2.AxisX.Alignment = DevExpress.XtraCharts.AxisAlignment.Zero
        XyDiagram2.AxisX.VisibleInPanesSerializable = "-1"
        XyDiagram2.AxisX.Range.SideMarginsEnabled = True
        XyDiagram2.AxisX.Range.ScrollingRange.SideMarginsEnabled = True
        XyDiagram2.AxisX.Tickmarks.MinorVisible = False
        Me.chartHistByChapter.Diagram = XyDiagram2
        Me.chartHistByChapter.FillStyle.FillMode = DevExpress.XtraCharts.FillMode.Gradient
        Me.chartHistByChapter.Legend.AlignmentVertical = DevExpress.XtraCharts.LegendAlignmentVertical.Center
        Me.chartHistByChapter.Legend.BackColor = System.Drawing.Color.White
        Me.chartHistByChapter.Legend.Border.Visible = False
        Me.chartHistByChapter.Legend.SpacingHorizontal = 0
        Me.chartHistByChapter.Legend.SpacingVertical = 0
        Me.chartHistByChapter.Legend.Shadow.Size = 1
        Me.chartHistByChapter.Legend.FillStyle.FillMode = DevExpress.XtraCharts.FillMode.Gradient
        Me.chartHistByChapter.Legend.Visible = False
        Me.chartHistByChapter.Legend.MarkerSize = New System.Drawing.Size(25, 15)
        Me.chartHistByChapter.Location = New System.Drawing.Point(16, 3)
        Me.chartHistByChapter.Name = "chartHistByChapter"
        Me.chartHistByChapter.PaletteName = "Cram_Palette"
        Me.chartHistByChapter.PaletteRepository.Add("Cram_Palette", Palette2)
        FullStackedBarSeriesLabel5.OverlappingOptionsTypeName = "OverlappingOptions"
        FullStackedBarSeriesLabel5.Visible = False
        Series4.Label = FullStackedBarSeriesLabel5
        Series4.Points.AddRange(New DevExpress.XtraCharts.SeriesPoint() {SeriesPoint4})
        Series4.SynchronizePointOptions = False
        FullStackedBarPointOptions5.PercentOptions.ValueAsPercent = False
        Series4.PointOptions = FullStackedBarPointOptions5
        FullStackedBarPointOptions6.PercentOptions.ValueAsPercent = False
        Series4.LegendPointOptions = FullStackedBarPointOptions6
        Series4.Name = "Correct"
        FullStackedBarSeriesView5.Color = System.Drawing.Color.Green
        FullStackedBarSeriesView5.BarWidth = 0.4
        FullStackedBarSeriesView5.Shadow.Visible = True
        FullStackedBarSeriesView5.Border.Visible = False
        FullStackedBarSeriesView5.FillStyle.FillMode = DevExpress.XtraCharts.FillMode.Gradient
        RectangleGradientFillOptions4.Color2 = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        RectangleGradientFillOptions4.GradientMode = DevExpress.XtraCharts.RectangleGradientMode.LeftToRight
        FullStackedBarSeriesView5.FillStyle.Options = RectangleGradientFillOptions4
        Series4.View = FullStackedBarSeriesView5
        FullStackedBarSeriesLabel6.OverlappingOptionsTypeName = "OverlappingOptions"
        FullStackedBarSeriesLabel6.FillStyle.FillMode = DevExpress.XtraCharts.FillMode.Gradient
        FullStackedBarSeriesLabel6.Visible = False
        FullStackedBarSeriesLabel6.Font = New System.Drawing.Font("Arial", 8.0!)
        Series5.Label = FullStackedBarSeriesLabel6
        Series5.Points.AddRange(New DevExpress.XtraCharts.SeriesPoint() {SeriesPoint5})
        FullStackedBarPointOptions7.PercentOptions.ValueAsPercent = False
        Series5.PointOptions = FullStackedBarPointOptions7
        Series5.Name = "Wrong"
        FullStackedBarSeriesView6.Color = System.Drawing.Color.Firebrick
        FullStackedBarSeriesView6.BarWidth = 0.4
        FullStackedBarSeriesView6.Shadow.Visible = True
        FullStackedBarSeriesView6.Border.Color = System.Drawing.Color.White
        FullStackedBarSeriesView6.Border.Visible = False
        FullStackedBarSeriesView6.FillStyle.FillMode = DevExpress.XtraCharts.FillMode.Gradient
        RectangleGradientFillOptions5.Color2 = System.Drawing.Color.LightGray
        RectangleGradientFillOptions5.GradientMode = DevExpress.XtraCharts.RectangleGradientMode.LeftToRight
        FullStackedBarSeriesView6.FillStyle.Options = RectangleGradientFillOptions5
        Series5.View = FullStackedBarSeriesView6
        FullStackedBarSeriesLabel7.OverlappingOptionsTypeName = "OverlappingOptions"
        FullStackedBarSeriesLabel7.Visible = False
        Series6.Label = FullStackedBarSeriesLabel7
        Series6.Points.AddRange(New DevExpress.XtraCharts.SeriesPoint() {SeriesPoint6})
        FullStackedBarPointOptions8.PercentOptions.ValueAsPercent = False
        Series6.PointOptions = FullStackedBarPointOptions8
        Series6.Name = "Not Answered"
        FullStackedBarSeriesView7.Color = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        FullStackedBarSeriesView7.BarWidth = 0.4
        FullStackedBarSeriesView7.Shadow.Visible = True
        FullStackedBarSeriesView7.Border.Visible = False
        FullStackedBarSeriesView7.FillStyle.FillMode = DevExpress.XtraCharts.FillMode.Gradient
        RectangleGradientFillOptions6.Color2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        RectangleGradientFillOptions6.GradientMode = DevExpress.XtraCharts.RectangleGradientMode.LeftToRight
        FullStackedBarSeriesView7.FillStyle.Options = RectangleGradientFillOptions6
        Series6.View = FullStackedBarSeriesView7
        PointSeriesLabel1.Angle = 90
        PointSeriesLabel1.OverlappingOptionsTypeName = "PointOverlappingOptions"
        PointSeriesLabel1.Visible = False
        PointSeriesLabel1.LineVisible = False
        Series7.Label = PointSeriesLabel1
        PointOptions1.PointView = DevExpress.XtraCharts.PointView.Argument
        Series7.PointOptions = PointOptions1
        Series7.Name = "Series 4"
        PointSeriesView1.PointMarkerOptions.Size = 1
        Series7.View = PointSeriesView1
        Me.chartHistByChapter.SeriesSerializable = New DevExpress.XtraCharts.Series() {Series4, Series5, Series6, Series7}
        FullStackedBarSeriesLabel8.OverlappingOptionsTypeName = "OverlappingOptions"
        Me.chartHistByChapter.SeriesTemplate.Label = FullStackedBarSeriesLabel8
        Me.chartHistByChapter.SeriesTemplate.View = FullStackedBarSeriesView8
        Me.chartHistByChapter.Size = New System.Drawing.Size(624, 56)
        Me.chartHistByChapter.TabIndex = 101
        '
        'lblSimExamTimeLimit
        '
        Me.lblSimExamTimeLimit.AutoSize = True
        Me.lblSimExamTimeLimit.BackColor = System.Drawing.Color.Transparent
        Me.lblSimExamTimeLimit.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSimExamTimeLimit.ForeColor = System.Drawing.Color.SteelBlue
        Me.lblSimExamTimeLimit.Location = New System.Drawing.Point(130, 78)
        Me.lblSimExamTimeLimit.Name = "lblSimExamTimeLimit"
        Me.lblSimExamTimeLimit.Size = New System.Drawing.Size(35, 16)
        Me.lblSimExamTimeLimit.TabIndex = 181
        Me.lblSimExamTimeLimit.Text = "888"
        '
        'lblSimCount
        '
        Me.lblSimCount.AutoSize = True
        Me.lblSimCount.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSimCount.ForeColor = System.Drawing.Color.SteelBlue
        Me.lblSimCount.Location = New System.Drawing.Point(201, 108)
        Me.lblSimCount.Name = "lblSimCount"
        Me.lblSimCount.Size = New System.Drawing.Size(17, 16)
        Me.lblSimCount.TabIndex = 180
        Me.lblSimCount.Text = "6"
        '
        'lstSimIndex
        '
        Me.lstSimIndex.FormattingEnabled = True
        Me.lstSimIndex.Location = New System.Drawing.Point(771, 19)
        Me.lstSimIndex.Name = "lstSimIndex"
        Me.lstSimIndex.Size = New System.Drawing.Size(24, 56)
        Me.lstSimIndex.TabIndex = 174
        Me.lstSimIndex.Visible = False
        '
        'btnBeginSimExam
        '
        Me.btnBeginSimExam.Arrow = RibbonStyle.RibbonMenuButton.e_arrow.None
        Me.btnBeginSimExam.BackColor = System.Drawing.Color.Transparent
        Me.btnBeginSimExam.ColorBase = System.Drawing.Color.FromArgb(CType(CType(186, Byte), Integer), CType(CType(209, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.btnBeginSimExam.ColorBaseStroke = System.Drawing.Color.FromArgb(CType(CType(152, Byte), Integer), CType(CType(187, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.btnBeginSimExam.ColorOn = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(78, Byte), Integer))
        Me.btnBeginSimExam.ColorOnStroke = System.Drawing.Color.FromArgb(CType(CType(196, Byte), Integer), CType(CType(177, Byte), Integer), CType(CType(118, Byte), Integer))
        Me.btnBeginSimExam.ColorPress = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnBeginSimExam.ColorPressStroke = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnBeginSimExam.FadingSpeed = 20
        Me.btnBeginSimExam.FlatAppearance.BorderSize = 0
        Me.btnBeginSimExam.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnBeginSimExam.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBeginSimExam.ForeColor = System.Drawing.Color.DarkBlue
        Me.btnBeginSimExam.GroupPos = RibbonStyle.RibbonMenuButton.e_groupPos.None
        Me.btnBeginSimExam.Image = Global.AldaLin.My.Resources.Resources.button_launch_big
        Me.btnBeginSimExam.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnBeginSimExam.ImageLocation = RibbonStyle.RibbonMenuButton.e_imagelocation.Right
        Me.btnBeginSimExam.ImageOffset = 4
        Me.btnBeginSimExam.IsPressed = False
        Me.btnBeginSimExam.KeepPress = False
        Me.btnBeginSimExam.Location = New System.Drawing.Point(572, 48)
        Me.btnBeginSimExam.MaxImageSize = New System.Drawing.Point(0, 0)
        Me.btnBeginSimExam.MenuPos = New System.Drawing.Point(0, 0)
        Me.btnBeginSimExam.Name = "btnBeginSimExam"
        Me.btnBeginSimExam.Radius = 6
        Me.btnBeginSimExam.ShowBase = RibbonStyle.RibbonMenuButton.e_showbase.Yes
        Me.btnBeginSimExam.Size = New System.Drawing.Size(118, 41)
        Me.btnBeginSimExam.SplitButton = RibbonStyle.RibbonMenuButton.e_splitbutton.No
        Me.btnBeginSimExam.SplitDistance = 0
        Me.btnBeginSimExam.TabIndex = 173
        Me.btnBeginSimExam.Tag = "9999"
        Me.btnBeginSimExam.Text = "Begin Exam"
        Me.btnBeginSimExam.Title = ""
        Me.btnBeginSimExam.UseVisualStyleBackColor = True
        '
        'pnlHolder_SimulatedExercise
        '
        Me.pnlHolder_SimulatedExercise.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.pnlHolder_SimulatedExercise.BackgroundImage = CType(resources.GetObject("pnlHolder_SimulatedExercise.BackgroundImage"), System.Drawing.Image)
        Me.pnlHolder_SimulatedExercise.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.pnlHolder_SimulatedExercise.Controls.Add(Me.www)
        Me.pnlHolder_SimulatedExercise.Controls.Add(Me.btnTryMe)
        Me.pnlHolder_SimulatedExercise.Controls.Add(Me.btnHelpMe)
        Me.pnlHolder_SimulatedExercise.Controls.Add(Me.btnShowMe)
        Me.pnlHolder_SimulatedExercise.Controls.Add(Me.cmbSims)
        Me.pnlHolder_SimulatedExercise.Location = New System.Drawing.Point(219, 200)
        Me.pnlHolder_SimulatedExercise.Name = "pnlHolder_SimulatedExercise"
        Me.pnlHolder_SimulatedExercise.Size = New System.Drawing.Size(738, 605)
        Me.pnlHolder_SimulatedExercise.TabIndex = 174
        '
        'www
        '
        Me.www.AutoScroll = True
        Me.www.AutoScrollMinSize = New System.Drawing.Size(686, 430)
        Me.www.BackColor = System.Drawing.Color.White
        Me.www.EnableMultithreading = False
        Me.www.ForeColor = System.Drawing.SystemColors.ControlText
        Me.www.IsOriginalTextCached = False
        Me.www.Location = New System.Drawing.Point(15, 112)
        Me.www.Name = "www"
        Me.www.ShowTitle = False
        Me.www.Size = New System.Drawing.Size(712, 445)
        Me.www.StartupDocument = ""
        Me.www.StartupFolder = ""
        Me.www.TabIndex = 177
        Me.www.Text = resources.GetString("www.Text")
        '
        'btnTryMe
        '
        Me.btnTryMe.Arrow = RibbonStyle.RibbonMenuButton.e_arrow.None
        Me.btnTryMe.BackColor = System.Drawing.Color.Transparent
        Me.btnTryMe.ColorBase = System.Drawing.Color.FromArgb(CType(CType(186, Byte), Integer), CType(CType(209, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.btnTryMe.ColorBaseStroke = System.Drawing.Color.FromArgb(CType(CType(152, Byte), Integer), CType(CType(187, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.btnTryMe.ColorOn = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(78, Byte), Integer))
        Me.btnTryMe.ColorOnStroke = System.Drawing.Color.FromArgb(CType(CType(196, Byte), Integer), CType(CType(177, Byte), Integer), CType(CType(118, Byte), Integer))
        Me.btnTryMe.ColorPress = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnTryMe.ColorPressStroke = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnTryMe.FadingSpeed = 20
        Me.btnTryMe.FlatAppearance.BorderSize = 0
        Me.btnTryMe.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnTryMe.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnTryMe.ForeColor = System.Drawing.Color.DarkBlue
        Me.btnTryMe.GroupPos = RibbonStyle.RibbonMenuButton.e_groupPos.None
        Me.btnTryMe.ImageLocation = RibbonStyle.RibbonMenuButton.e_imagelocation.Right
        Me.btnTryMe.ImageOffset = 4
        Me.btnTryMe.IsPressed = False
        Me.btnTryMe.KeepPress = False
        Me.btnTryMe.Location = New System.Drawing.Point(652, 60)
        Me.btnTryMe.MaxImageSize = New System.Drawing.Point(0, 0)
        Me.btnTryMe.MenuPos = New System.Drawing.Point(0, 0)
        Me.btnTryMe.Name = "btnTryMe"
        Me.btnTryMe.Radius = 6
        Me.btnTryMe.ShowBase = RibbonStyle.RibbonMenuButton.e_showbase.Yes
        Me.btnTryMe.Size = New System.Drawing.Size(75, 25)
        Me.btnTryMe.SplitButton = RibbonStyle.RibbonMenuButton.e_splitbutton.No
        Me.btnTryMe.SplitDistance = 0
        Me.btnTryMe.TabIndex = 176
        Me.btnTryMe.Tag = "9999"
        Me.btnTryMe.Text = "   Try Me"
        Me.btnTryMe.Title = ""
        Me.btnTryMe.UseVisualStyleBackColor = True
        '
        'btnHelpMe
        '
        Me.btnHelpMe.Arrow = RibbonStyle.RibbonMenuButton.e_arrow.None
        Me.btnHelpMe.BackColor = System.Drawing.Color.Transparent
        Me.btnHelpMe.ColorBase = System.Drawing.Color.FromArgb(CType(CType(186, Byte), Integer), CType(CType(209, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.btnHelpMe.ColorBaseStroke = System.Drawing.Color.FromArgb(CType(CType(152, Byte), Integer), CType(CType(187, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.btnHelpMe.ColorOn = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(78, Byte), Integer))
        Me.btnHelpMe.ColorOnStroke = System.Drawing.Color.FromArgb(CType(CType(196, Byte), Integer), CType(CType(177, Byte), Integer), CType(CType(118, Byte), Integer))
        Me.btnHelpMe.ColorPress = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnHelpMe.ColorPressStroke = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnHelpMe.FadingSpeed = 20
        Me.btnHelpMe.FlatAppearance.BorderSize = 0
        Me.btnHelpMe.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnHelpMe.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnHelpMe.ForeColor = System.Drawing.Color.DarkBlue
        Me.btnHelpMe.GroupPos = RibbonStyle.RibbonMenuButton.e_groupPos.None
        Me.btnHelpMe.ImageLocation = RibbonStyle.RibbonMenuButton.e_imagelocation.Right
        Me.btnHelpMe.ImageOffset = 4
        Me.btnHelpMe.IsPressed = False
        Me.btnHelpMe.KeepPress = False
        Me.btnHelpMe.Location = New System.Drawing.Point(580, 60)
        Me.btnHelpMe.MaxImageSize = New System.Drawing.Point(0, 0)
        Me.btnHelpMe.MenuPos = New System.Drawing.Point(0, 0)
        Me.btnHelpMe.Name = "btnHelpMe"
        Me.btnHelpMe.Radius = 6
        Me.btnHelpMe.ShowBase = RibbonStyle.RibbonMenuButton.e_showbase.Yes
        Me.btnHelpMe.Size = New System.Drawing.Size(68, 25)
        Me.btnHelpMe.SplitButton = RibbonStyle.RibbonMenuButton.e_splitbutton.No
        Me.btnHelpMe.SplitDistance = 0
        Me.btnHelpMe.TabIndex = 175
        Me.btnHelpMe.Tag = "9999"
        Me.btnHelpMe.Text = " Help Me"
        Me.btnHelpMe.Title = ""
        Me.btnHelpMe.UseVisualStyleBackColor = True
        '
        'btnShowMe
        '
        Me.btnShowMe.Arrow = RibbonStyle.RibbonMenuButton.e_arrow.None
        Me.btnShowMe.BackColor = System.Drawing.Color.Transparent
        Me.btnShowMe.ColorBase = System.Drawing.Color.FromArgb(CType(CType(186, Byte), Integer), CType(CType(209, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.btnShowMe.ColorBaseStroke = System.Drawing.Color.FromArgb(CType(CType(152, Byte), Integer), CType(CType(187, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.btnShowMe.ColorOn = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(78, Byte), Integer))
        Me.btnShowMe.ColorOnStroke = System.Drawing.Color.FromArgb(CType(CType(196, Byte), Integer), CType(CType(177, Byte), Integer), CType(CType(118, Byte), Integer))
        Me.btnShowMe.ColorPress = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnShowMe.ColorPressStroke = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnShowMe.FadingSpeed = 20
        Me.btnShowMe.FlatAppearance.BorderSize = 0
        Me.btnShowMe.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnShowMe.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnShowMe.ForeColor = System.Drawing.Color.DarkBlue
        Me.btnShowMe.GroupPos = RibbonStyle.RibbonMenuButton.e_groupPos.None
        Me.btnShowMe.ImageLocation = RibbonStyle.RibbonMenuButton.e_imagelocation.Right
        Me.btnShowMe.ImageOffset = 4
        Me.btnShowMe.IsPressed = False
        Me.btnShowMe.KeepPress = False
        Me.btnShowMe.Location = New System.Drawing.Point(501, 60)
        Me.btnShowMe.MaxImageSize = New System.Drawing.Point(0, 0)
        Me.btnShowMe.MenuPos = New System.Drawing.Point(0, 0)
        Me.btnShowMe.Name = "btnShowMe"
        Me.btnShowMe.Radius = 6
        Me.btnShowMe.ShowBase = RibbonStyle.RibbonMenuButton.e_showbase.Yes
        Me.btnShowMe.Size = New System.Drawing.Size(75, 25)
        Me.btnShowMe.SplitButton = RibbonStyle.RibbonMenuButton.e_splitbutton.No
        Me.btnShowMe.SplitDistance = 0
        Me.btnShowMe.TabIndex = 174
        Me.btnShowMe.Tag = "9999"
        Me.btnShowMe.Text = " Show Me"
        Me.btnShowMe.Title = ""
        Me.btnShowMe.UseVisualStyleBackColor = True
        '
        'cmbSims
        '
        Me.cmbSims.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSims.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbSims.FormattingEnabled = True
        Me.cmbSims.Location = New System.Drawing.Point(260, 48)
        Me.cmbSims.MaxDropDownItems = 30
        Me.cmbSims.Name = "cmbSims"
        Me.cmbSims.Size = New System.Drawing.Size(186, 23)
        Me.cmbSims.TabIndex = 3
        '
        'tmrChartDelay
        '
        Me.tmrChartDelay.Interval = 1500
        '
        'btnSendFeedback
        '
        Me.btnSendFeedback.Arrow = RibbonStyle.RibbonMenuButton.e_arrow.None
        Me.btnSendFeedback.BackColor = System.Drawing.Color.Transparent
        Me.btnSendFeedback.ColorBase = System.Drawing.Color.FromArgb(CType(CType(186, Byte), Integer), CType(CType(209, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.btnSendFeedback.ColorBaseStroke = System.Drawing.Color.FromArgb(CType(CType(152, Byte), Integer), CType(CType(187, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.btnSendFeedback.ColorOn = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(78, Byte), Integer))
        Me.btnSendFeedback.ColorOnStroke = System.Drawing.Color.FromArgb(CType(CType(196, Byte), Integer), CType(CType(177, Byte), Integer), CType(CType(118, Byte), Integer))
        Me.btnSendFeedback.ColorPress = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnSendFeedback.ColorPressStroke = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnSendFeedback.FadingSpeed = 20
        Me.btnSendFeedback.FlatAppearance.BorderSize = 0
        Me.btnSendFeedback.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSendFeedback.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSendFeedback.ForeColor = System.Drawing.Color.DarkBlue
        Me.btnSendFeedback.GroupPos = RibbonStyle.RibbonMenuButton.e_groupPos.None
        Me.btnSendFeedback.Image = Global.AldaLin.My.Resources.Resources.help_contact_us
        Me.btnSendFeedback.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSendFeedback.ImageLocation = RibbonStyle.RibbonMenuButton.e_imagelocation.Right
        Me.btnSendFeedback.ImageOffset = 4
        Me.btnSendFeedback.IsPressed = False
        Me.btnSendFeedback.KeepPress = False
        Me.btnSendFeedback.Location = New System.Drawing.Point(359, 12)
        Me.btnSendFeedback.MaxImageSize = New System.Drawing.Point(0, 0)
        Me.btnSendFeedback.MenuPos = New System.Drawing.Point(0, 0)
        Me.btnSendFeedback.Name = "btnSendFeedback"
        Me.btnSendFeedback.Radius = 6
        Me.btnSendFeedback.ShowBase = RibbonStyle.RibbonMenuButton.e_showbase.Yes
        Me.btnSendFeedback.Size = New System.Drawing.Size(129, 24)
        Me.btnSendFeedback.SplitButton = RibbonStyle.RibbonMenuButton.e_splitbutton.No
        Me.btnSendFeedback.SplitDistance = 0
        Me.btnSendFeedback.TabIndex = 175
        Me.btnSendFeedback.Tag = "9999"
        Me.btnSendFeedback.Text = "Send Feedback"
        Me.btnSendFeedback.Title = ""
        Me.btnSendFeedback.UseVisualStyleBackColor = True
        Me.btnSendFeedback.Visible = False
        '
        'pnlCCNA
        '
        Me.pnlCCNA.BackgroundImage = CType(resources.GetObject("pnlCCNA.BackgroundImage"), System.Drawing.Image)
        Me.pnlCCNA.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.pnlCCNA.Controls.Add(Me.btnBeginCCNASimulation)
        Me.pnlCCNA.Controls.Add(Me.rtbMission)
        Me.pnlCCNA.Controls.Add(Me.treeCCNA)
        Me.pnlCCNA.Location = New System.Drawing.Point(117, 0)
        Me.pnlCCNA.Name = "pnlCCNA"
        Me.pnlCCNA.Size = New System.Drawing.Size(743, 636)
        Me.pnlCCNA.TabIndex = 176
        '
        'btnBeginCCNASimulation
        '
        Me.btnBeginCCNASimulation.Arrow = RibbonStyle.RibbonMenuButton.e_arrow.None
        Me.btnBeginCCNASimulation.BackColor = System.Drawing.Color.Transparent
        Me.btnBeginCCNASimulation.ColorBase = System.Drawing.Color.FromArgb(CType(CType(186, Byte), Integer), CType(CType(209, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.btnBeginCCNASimulation.ColorBaseStroke = System.Drawing.Color.FromArgb(CType(CType(152, Byte), Integer), CType(CType(187, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.btnBeginCCNASimulation.ColorOn = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(78, Byte), Integer))
        Me.btnBeginCCNASimulation.ColorOnStroke = System.Drawing.Color.FromArgb(CType(CType(196, Byte), Integer), CType(CType(177, Byte), Integer), CType(CType(118, Byte), Integer))
        Me.btnBeginCCNASimulation.ColorPress = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnBeginCCNASimulation.ColorPressStroke = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnBeginCCNASimulation.FadingSpeed = 20
        Me.btnBeginCCNASimulation.FlatAppearance.BorderSize = 0
        Me.btnBeginCCNASimulation.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnBeginCCNASimulation.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBeginCCNASimulation.ForeColor = System.Drawing.Color.DarkBlue
        Me.btnBeginCCNASimulation.GroupPos = RibbonStyle.RibbonMenuButton.e_groupPos.None
        Me.btnBeginCCNASimulation.Image = Global.AldaLin.My.Resources.Resources.button_launch_big
        Me.btnBeginCCNASimulation.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnBeginCCNASimulation.ImageLocation = RibbonStyle.RibbonMenuButton.e_imagelocation.Right
        Me.btnBeginCCNASimulation.ImageOffset = 4
        Me.btnBeginCCNASimulation.IsPressed = False
        Me.btnBeginCCNASimulation.KeepPress = False
        Me.btnBeginCCNASimulation.Location = New System.Drawing.Point(550, 535)
        Me.btnBeginCCNASimulation.MaxImageSize = New System.Drawing.Point(0, 0)
        Me.btnBeginCCNASimulation.MenuPos = New System.Drawing.Point(0, 0)
        Me.btnBeginCCNASimulation.Name = "btnBeginCCNASimulation"
        Me.btnBeginCCNASimulation.Radius = 6
        Me.btnBeginCCNASimulation.ShowBase = RibbonStyle.RibbonMenuButton.e_showbase.Yes
        Me.btnBeginCCNASimulation.Size = New System.Drawing.Size(154, 37)
        Me.btnBeginCCNASimulation.SplitButton = RibbonStyle.RibbonMenuButton.e_splitbutton.No
        Me.btnBeginCCNASimulation.SplitDistance = 0
        Me.btnBeginCCNASimulation.TabIndex = 174
        Me.btnBeginCCNASimulation.Tag = "9999"
        Me.btnBeginCCNASimulation.Text = "Begin Simulation "
        Me.btnBeginCCNASimulation.Title = ""
        Me.btnBeginCCNASimulation.UseVisualStyleBackColor = True
        '
        'rtbMission
        '
        Me.rtbMission.BackColor = System.Drawing.Color.White
        Me.rtbMission.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.rtbMission.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.rtbMission.Location = New System.Drawing.Point(248, 34)
        Me.rtbMission.Name = "rtbMission"
        Me.rtbMission.ReadOnly = True
        Me.rtbMission.Size = New System.Drawing.Size(480, 446)
        Me.rtbMission.TabIndex = 16
        Me.rtbMission.Text = ""
        '
        'treeCCNA
        '
        Me.treeCCNA.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.treeCCNA.Location = New System.Drawing.Point(15, 31)
        Me.treeCCNA.Name = "treeCCNA"
        TreeNode1.Checked = False
        TreeNode1.ForeColor = System.Drawing.SystemColors.WindowText
        TreeNode1.Label = ""
        TreeNode1.Name = ""
        TreeNode1.NodeFont = New System.Drawing.Font("Verdana", 8.5!)
        TreeNode1.SelectedForeColor = System.Drawing.SystemColors.HighlightText
        TreeNode1.Text = "50.0 Advanced Multi-Protocol Troubleshooting Exercise"
        TreeNode2.Checked = False
        TreeNode2.ForeColor = System.Drawing.SystemColors.WindowText
        TreeNode2.Label = ""
        TreeNode2.Name = ""
        TreeNode2.NodeFont = New System.Drawing.Font("Verdana", 8.5!)
        TreeNode2.SelectedForeColor = System.Drawing.SystemColors.HighlightText
        TreeNode2.Text = "New Child Node"
        TreeNode3.Checked = False
        TreeNode3.ForeColor = System.Drawing.SystemColors.WindowText
        TreeNode3.Label = ""
        TreeNode3.Name = ""
        TreeNode3.NodeFont = New System.Drawing.Font("Verdana", 8.5!)
        TreeNode3.SelectedForeColor = System.Drawing.SystemColors.HighlightText
        TreeNode3.Text = "New Child Node"
        TreeNode4.Checked = False
        TreeNode4.ForeColor = System.Drawing.SystemColors.WindowText
        TreeNode4.Label = ""
        TreeNode4.Name = ""
        TreeNode4.NodeFont = New System.Drawing.Font("Verdana", 8.5!)
        TreeNode4.SelectedForeColor = System.Drawing.SystemColors.HighlightText
        TreeNode4.Text = "New Child Node"
        TreeNode5.Checked = False
        TreeNode5.ForeColor = System.Drawing.SystemColors.WindowText
        TreeNode5.Label = ""
        TreeNode5.Name = ""
        TreeNode5.NodeFont = New System.Drawing.Font("Verdana", 8.5!)
        TreeNode5.SelectedForeColor = System.Drawing.SystemColors.HighlightText
        TreeNode5.Text = "50.0 Advanced Multi-Protocol Troubleshooting Exercise"
        TreeNode6.Checked = False
        TreeNode6.ForeColor = System.Drawing.SystemColors.WindowText
        TreeNode6.Label = ""
        TreeNode6.Name = ""
        TreeNode6.NodeFont = New System.Drawing.Font("Verdana", 8.5!)
        TreeNode6.SelectedForeColor = System.Drawing.SystemColors.HighlightText
        TreeNode6.Text = "New Child Node"
        TreeNode7.Checked = False
        TreeNode7.ForeColor = System.Drawing.SystemColors.WindowText
        TreeNode7.Label = ""
        TreeNode7.Name = ""
        TreeNode7.NodeFont = New System.Drawing.Font("Verdana", 8.5!)
        TreeNode7.SelectedForeColor = System.Drawing.SystemColors.HighlightText
        TreeNode7.Text = "New Child Node"
        TreeNode8.Checked = False
        TreeNode8.ForeColor = System.Drawing.SystemColors.WindowText
        TreeNode8.Label = ""
        TreeNode8.Name = ""
        TreeNode8.NodeFont = New System.Drawing.Font("Verdana", 8.5!)
        TreeNode8.SelectedForeColor = System.Drawing.SystemColors.HighlightText
        TreeNode8.Text = "New Child Node"
        TreeNode9.Checked = False
        TreeNode9.ForeColor = System.Drawing.SystemColors.WindowText
        TreeNode9.Label = ""
        TreeNode9.Name = ""
        TreeNode9.NodeFont = New System.Drawing.Font("Verdana", 8.5!)
        TreeNode9.SelectedForeColor = System.Drawing.SystemColors.HighlightText
        TreeNode9.Text = "50.0 Advanced Multi-Protocol Troubleshooting Exercise"
        TreeNode10.Checked = False
        TreeNode10.Expanded = True
        TreeNode10.ForeColor = System.Drawing.SystemColors.WindowText
        TreeNode10.Label = ""
        TreeNode10.Name = ""
        TreeNode10.NodeFont = New System.Drawing.Font("Verdana", 8.5!)
        TreeNode10.SelectedForeColor = System.Drawing.SystemColors.HighlightText
        TreeNode10.Text = "602 sdfwef wef "
        Me.treeCCNA.Nodes.AddRange(New AltaVim.WinForms.NodeBase() {TreeNode10})
        Me.treeCCNA.Size = New System.Drawing.Size(208, 570)
        Me.treeCCNA.TabIndex = 15
        Me.treeCCNA.Tag = ""
        Me.treeCCNA.Theme = New AltaVim.WinForms.Themes.DefaultTreeViewTheme
        CType(Me.treeCCNA.Theme, AltaVim.WinForms.Themes.DefaultTreeViewTheme).BackColor = System.Drawing.Color.White
        CType(Me.treeCCNA.Theme, AltaVim.WinForms.Themes.DefaultTreeViewTheme).BorderColor = System.Drawing.Color.Transparent
        CType(Me.treeCCNA.Theme, AltaVim.WinForms.Themes.DefaultTreeViewTheme).CollapseImage = CType(resources.GetObject("DefaultTreeViewTheme2.CollapseImage"), System.Drawing.Image)
        CType(Me.treeCCNA.Theme, AltaVim.WinForms.Themes.DefaultTreeViewTheme).ExpandImage = CType(resources.GetObject("DefaultTreeViewTheme2.ExpandImage"), System.Drawing.Image)
        CType(Me.treeCCNA.Theme, AltaVim.WinForms.Themes.DefaultTreeViewTheme).LineDashStyle = System.Drawing.Drawing2D.DashStyle.Dot
        CType(Me.treeCCNA.Theme, AltaVim.WinForms.Themes.DefaultTreeViewTheme).NodeBackColor = System.Drawing.Color.White
        CType(Me.treeCCNA.Theme, AltaVim.WinForms.Themes.DefaultTreeViewTheme).NodeBorderColor = System.Drawing.Color.White
        CType(Me.treeCCNA.Theme, AltaVim.WinForms.Themes.DefaultTreeViewTheme).SelectedNodeForeColor = System.Drawing.Color.White
        CType(Me.treeCCNA.Theme, AltaVim.WinForms.Themes.DefaultTreeViewTheme).ShowPlusMinus = False
        CType(Me.treeCCNA.Theme, AltaVim.WinForms.Themes.DefaultTreeViewTheme).Tree = Me.treeCCNA
        '
        'SkinEngine1
        '
        Me.SkinEngine1.SerialNumber = "YOUR-SKINENGINE-SERIAL-NUMBER"
        Me.SkinEngine1.SkinFile = Nothing
        '
        'frmMain
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.BackgroundImage = Global.AldaLin.My.Resources.Resources.main_back
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(1030, 675)
        Me.Controls.Add(Me.pnlHolder_Adaptive)
        Me.Controls.Add(Me.pnlHolder_SimulatedExam)
        Me.Controls.Add(Me.pnlCCNA)
        Me.Controls.Add(Me.pnlHolder_Home)
        Me.Controls.Add(Me.pnlHolder_Pretest)
        Me.Controls.Add(Me.pnlHolder_SimulatedExercise)
        Me.Controls.Add(Me.btnSendFeedback)
        Me.Controls.Add(Me.ribbonMenu_Exam)
        Me.Controls.Add(Me.btnSimExam)
        Me.Controls.Add(Me.btnPretest)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.btnHome)
        Me.Controls.Add(Me.btnSimExercises)
        Me.Controls.Add(Me.ribbonMenu_Question)
        Me.Controls.Add(Me.ribbonMenu_Notes)
        Me.Controls.Add(Me.ribbonMenu_Help)
        Me.Controls.Add(Me.btnAdaptive)
        Me.Controls.Add(Me.CheckBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = ""
        Me.Text = "MelleVio "
        Me.pnlHolder_Adaptive.ResumeLayout(False)
        Me.pnlHolder_Adaptive.PerformLayout()
        Me.pnlAdvanceAdaptive.ResumeLayout(False)
        Me.pnlAdvanceAdaptive.PerformLayout()
        CType(XyDiagram1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(FullStackedBarSeriesLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(FullStackedBarSeriesView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(FullStackedBarSeriesLabel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(FullStackedBarSeriesView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(FullStackedBarSeriesLabel3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(FullStackedBarSeriesView3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(FullStackedBarSeriesLabel4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(FullStackedBarSeriesView4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChartControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.exTree_Adaptive, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.trkAdaptive, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlHolder_Home.ResumeLayout(False)
        CType(Me.htmlui_Home, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlHolder_Pretest.ResumeLayout(False)
        CType(Me.btnPrint, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlPretest.ResumeLayout(False)
        CType(Me.htmlui_Pretest, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnSimExam, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnPretest, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnHome, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnSimExercises, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnAdaptive, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FileMenuStrip.ResumeLayout(False)
        Me.HistoryMenuStrip.ResumeLayout(False)
        Me.ViewMenuStrip.ResumeLayout(False)
        Me.HelpMenuStrip.ResumeLayout(False)
        Me.pnlHolder_SimulatedExam.ResumeLayout(False)
        Me.pnlHolder_SimulatedExam.PerformLayout()
        CType(Me.btnPrintSim, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.htmlui_SimulatedResults, System.ComponentModel.ISupportInitialize).EndInit()
        Me.htmlui_SimulatedResults.ResumeLayout(False)
        CType(XyDiagram2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(FullStackedBarSeriesLabel5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(FullStackedBarSeriesView5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(FullStackedBarSeriesLabel6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(FullStackedBarSeriesView6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(FullStackedBarSeriesLabel7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(FullStackedBarSeriesView7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(PointSeriesLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(PointSeriesView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(FullStackedBarSeriesLabel8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(FullStackedBarSeriesView8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chartHistByChapter, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlHolder_SimulatedExercise.ResumeLayout(False)
        CType(Me.www, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlCCNA.ResumeLayout(False)
        CType(Me.treeCCNA, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    ''' <summary>
    ''' Builds every control, chart series, tree node and menu through InitializeComponent, so the
    ''' designer fields stay Nothing until this call returns.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container owns the two timers and the four context menu strips, so disposing it
        ' releases them together; it is skipped when Dispose runs with disposing False.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Runs in both cases, so the form's own resources are always released.
        MyBase.Dispose(disposing)
    End Sub

    ''' <summary>
    ''' Filled at the start of InitializeComponent, before any timer or menu strip that is handed
    ''' Me.components is created.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    Private intChartCounter As Integer
    Private bNoData As Boolean
    Private intCCNASet As Short
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents pnlHolder_Adaptive As System.Windows.Forms.Panel
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents pnlAdvanceAdaptive As System.Windows.Forms.Panel
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents pnlHolder_Home As System.Windows.Forms.Panel
    Friend WithEvents pnlHolder_Pretest As System.Windows.Forms.Panel
    Friend WithEvents btnPrint As System.Windows.Forms.PictureBox
    Friend WithEvents pnlPretest As System.Windows.Forms.Panel
    ''' <summary>
    ''' Label17, like CheckBox1, is placed at a negative X (-224 and -56), so it sits left of the
    ''' client area and is not seen.
    ''' </summary>
    Friend WithEvents Label17 As System.Windows.Forms.Label
    ''' <summary>
    ''' The five navigation PictureBoxes share x=17 and a 138x86 size, stacked at y 66 to 414; only
    ''' btnHome starts with its "On" image.
    ''' </summary>
    Friend WithEvents btnSimExam As System.Windows.Forms.PictureBox
    Friend WithEvents btnPretest As System.Windows.Forms.PictureBox
    Friend WithEvents btnHome As System.Windows.Forms.PictureBox
    Friend WithEvents btnSimExercises As System.Windows.Forms.PictureBox
    Friend WithEvents btnAdaptive As System.Windows.Forms.PictureBox
    Friend WithEvents ExportHistoryToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImportHistoryToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FeatureTourToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnPrintSim As System.Windows.Forms.PictureBox
    Friend WithEvents lblSimExamTimeLimit As System.Windows.Forms.Label
    Friend WithEvents pnlHolder_SimulatedExercise As System.Windows.Forms.Panel

End Class
