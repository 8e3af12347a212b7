Partial Public Class frmQuizzer
    Inherits System.Windows.Forms.Form   'Base Form 

#Region " Windows Form Designer generated code "

    'Windows Form Designer required by the Windows Form Designer
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()

        'Required by the Windows Form Designer
        'Var items are declared within win form designer
        Me.components = New System.ComponentModel.Container
        Dim TreeNode3 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Item")
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmQuizzer))
        Dim TreeNode4 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Item", 1, 1)
        Me.HTMLUI_Questions = New Syncfusion.Windows.Forms.HTMLUI.HTMLUIControl
        Me.RadioButtonA = New System.Windows.Forms.RadioButton
        Me.txtFIBQuestion = New System.Windows.Forms.TextBox
        Me.lstOrdTree_Answer = New System.Windows.Forms.ListBox
        Me.tvwQuestion = New System.Windows.Forms.TreeView
        Me.imlExam = New System.Windows.Forms.ImageList(Me.components)
        Me.lstOrdTree_Question = New System.Windows.Forms.ListBox
        Me.btnDown = New System.Windows.Forms.Button
        Me.tvwAnswers = New System.Windows.Forms.TreeView
        Me.btnUp = New System.Windows.Forms.Button
        Me.CheckBoxC = New System.Windows.Forms.CheckBox
        Me.CheckBoxD = New System.Windows.Forms.CheckBox
        Me.CheckBoxE = New System.Windows.Forms.CheckBox
        Me.CheckBoxF = New System.Windows.Forms.CheckBox
        Me.CheckBoxG = New System.Windows.Forms.CheckBox
        Me.CheckBoxA = New System.Windows.Forms.CheckBox
        Me.RadioButtonB = New System.Windows.Forms.RadioButton
        Me.RadioButtonG = New System.Windows.Forms.RadioButton
        Me.RadioButtonF = New System.Windows.Forms.RadioButton
        Me.RadioButtonE = New System.Windows.Forms.RadioButton
        Me.RadioButtonD = New System.Windows.Forms.RadioButton
        Me.RadioButtonC = New System.Windows.Forms.RadioButton
        Me.rtbQuestionB = New System.Windows.Forms.RichTextBox
        Me.rtbQuestionC = New System.Windows.Forms.RichTextBox
        Me.rtbQuestionD = New System.Windows.Forms.RichTextBox
        Me.rtbQuestionE = New System.Windows.Forms.RichTextBox
        Me.rtbQuestionF = New System.Windows.Forms.RichTextBox
        Me.rtbQuestionG = New System.Windows.Forms.RichTextBox
        Me.rtbQuestionA = New System.Windows.Forms.RichTextBox
        Me.CheckBoxB = New System.Windows.Forms.CheckBox
        Me.lstOrderCorAnswer = New System.Windows.Forms.ListBox
        Me.txtFill1 = New System.Windows.Forms.TextBox
        Me.txtFill4 = New System.Windows.Forms.TextBox
        Me.txtFill3 = New System.Windows.Forms.TextBox
        Me.txtFill2 = New System.Windows.Forms.TextBox
        Me.HtmluiReview = New Syncfusion.Windows.Forms.HTMLUI.HTMLUIControl
        Me.lblQID = New System.Windows.Forms.Label
        Me.tabQuizzer = New System.Windows.Forms.TabControl
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.pnlNotes = New System.Windows.Forms.Panel
        Me.btnNoteCancel = New System.Windows.Forms.Button
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtNote = New System.Windows.Forms.TextBox
        Me.btnSaveNote = New System.Windows.Forms.Button
        Me.tabScenario = New System.Windows.Forms.TabPage
        Me.htmluiScenario = New Syncfusion.Windows.Forms.HTMLUI.HTMLUIControl
        Me.ExamMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.printToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.reviewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.showFeedbackToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.endToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.NotesMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.addNoteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.viewNoteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.viewALLNotesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HelpMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.FeatureTourToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.helpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.aboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ContactUsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.QuestionMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.showAnswerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.markQuestionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.viewExplanationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.lblTotal = New System.Windows.Forms.Label
        Me.lblCurrentCount = New System.Windows.Forms.Label
        Me.tmrCountdown = New System.Windows.Forms.Timer(Me.components)
        Me.SkinEngine1 = New Sunisoft.IrisSkin.SkinEngine(CType(Me, System.ComponentModel.Component))
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.AquaGauge1 = New AquaControls.AquaGauge
        Me.pnlFeedBack = New System.Windows.Forms.Panel
        Me.btnFeedBackExplanation = New System.Windows.Forms.Button
        Me.btnFeedBackClose = New System.Windows.Forms.Button
        Me.chkFeedBackPNL = New System.Windows.Forms.CheckBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.btnFeedBackNext = New System.Windows.Forms.Button
        Me.btnFeedBackShowAnswer = New System.Windows.Forms.Button
        Me.btnFeedBackTryAgain = New System.Windows.Forms.Button
        Me.lblQIDStatus = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.lblCategory = New System.Windows.Forms.Label
        Me.ToolTipController1 = New DevExpress.Utils.ToolTipController(Me.components)
        Me.picNoClock = New System.Windows.Forms.PictureBox
        Me.btnExplaination = New RibbonStyle.RibbonMenuButton
        Me.picMarked = New System.Windows.Forms.PictureBox
        Me.btnSendFeedback = New RibbonStyle.RibbonMenuButton
        Me.ribbonMenu_Exam = New RibbonStyle.RibbonMenuButton
        Me.ribbonMenu_Question = New RibbonStyle.RibbonMenuButton
        Me.btnShowAnswer = New RibbonStyle.RibbonMenuButton
        Me.ribbonMenu_Notes = New RibbonStyle.RibbonMenuButton
        Me.ribbonMenu_Help = New RibbonStyle.RibbonMenuButton
        Me.btnEndExam = New RibbonStyle.RibbonMenuButton
        Me.btnNext = New RibbonStyle.RibbonMenuButton
        Me.btnPrevious = New RibbonStyle.RibbonMenuButton
        Me.btnMark = New RibbonStyle.RibbonMenuButton
        Me.picHasNote = New System.Windows.Forms.PictureBox
        CType(Me.HTMLUI_Questions, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.HTMLUI_Questions.SuspendLayout()
        CType(Me.HtmluiReview, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabQuizzer.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.pnlNotes.SuspendLayout()
        Me.tabScenario.SuspendLayout()
        CType(Me.htmluiScenario, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ExamMenu.SuspendLayout()
        Me.NotesMenu.SuspendLayout()
        Me.HelpMenu.SuspendLayout()
        Me.QuestionMenu.SuspendLayout()
        Me.pnlFeedBack.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.picNoClock, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picMarked, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picHasNote, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'HTMLUI_Questions
        '
        Me.ToolTipController1.SetAllowHtmlText(Me.HTMLUI_Questions, DevExpress.Utils.DefaultBoolean.[False])
        Me.HTMLUI_Questions.AutoScroll = True
        Me.HTMLUI_Questions.AutoScrollMinSize = New System.Drawing.Size(849, 507)
        Me.HTMLUI_Questions.BackColor = System.Drawing.Color.White
        Me.HTMLUI_Questions.Controls.Add(Me.RadioButtonA)
        Me.HTMLUI_Questions.Controls.Add(Me.txtFIBQuestion)
        Me.HTMLUI_Questions.Controls.Add(Me.lstOrdTree_Answer)
        Me.HTMLUI_Questions.Controls.Add(Me.tvwQuestion)
        Me.HTMLUI_Questions.Controls.Add(Me.lstOrdTree_Question)
        Me.HTMLUI_Questions.Controls.Add(Me.btnDown)
        Me.HTMLUI_Questions.Controls.Add(Me.tvwAnswers)
        Me.HTMLUI_Questions.Controls.Add(Me.btnUp)
        Me.HTMLUI_Questions.Controls.Add(Me.CheckBoxC)
        Me.HTMLUI_Questions.Controls.Add(Me.CheckBoxD)
        Me.HTMLUI_Questions.Controls.Add(Me.CheckBoxE)
        Me.HTMLUI_Questions.Controls.Add(Me.CheckBoxF)
        Me.HTMLUI_Questions.Controls.Add(Me.CheckBoxG)
        Me.HTMLUI_Questions.Controls.Add(Me.CheckBoxA)
        Me.HTMLUI_Questions.Controls.Add(Me.RadioButtonB)
        Me.HTMLUI_Questions.Controls.Add(Me.RadioButtonG)
        Me.HTMLUI_Questions.Controls.Add(Me.RadioButtonF)
        Me.HTMLUI_Questions.Controls.Add(Me.RadioButtonE)
        Me.HTMLUI_Questions.Controls.Add(Me.RadioButtonD)
        Me.HTMLUI_Questions.Controls.Add(Me.RadioButtonC)
        Me.HTMLUI_Questions.Controls.Add(Me.rtbQuestionB)
        Me.HTMLUI_Questions.Controls.Add(Me.rtbQuestionC)
        Me.HTMLUI_Questions.Controls.Add(Me.rtbQuestionD)
        Me.HTMLUI_Questions.Controls.Add(Me.rtbQuestionE)
        Me.HTMLUI_Questions.Controls.Add(Me.rtbQuestionF)
        Me.HTMLUI_Questions.Controls.Add(Me.rtbQuestionG)
        Me.HTMLUI_Questions.Controls.Add(Me.rtbQuestionA)
        Me.HTMLUI_Questions.Controls.Add(Me.CheckBoxB)
        Me.HTMLUI_Questions.Controls.Add(Me.lstOrderCorAnswer)
        Me.HTMLUI_Questions.Controls.Add(Me.txtFill1)
        Me.HTMLUI_Questions.Controls.Add(Me.txtFill4)
        Me.HTMLUI_Questions.Controls.Add(Me.txtFill3)
        Me.HTMLUI_Questions.Controls.Add(Me.txtFill2)
        Me.HTMLUI_Questions.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.HTMLUI_Questions.Dock = System.Windows.Forms.DockStyle.Fill
        Me.HTMLUI_Questions.EnableMultithreading = False
        Me.HTMLUI_Questions.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HTMLUI_Questions.IsOriginalTextCached = True
        Me.HTMLUI_Questions.Location = New System.Drawing.Point(0, 0)
        Me.HTMLUI_Questions.Margin = New System.Windows.Forms.Padding(0)
        Me.HTMLUI_Questions.Name = "HTMLUI_Questions"
        Me.HTMLUI_Questions.ShowTitle = False
        Me.HTMLUI_Questions.Size = New System.Drawing.Size(875, 522)
        Me.HTMLUI_Questions.StartupDocument = ""
        Me.HTMLUI_Questions.StartupFolder = ""
        Me.ToolTipController1.SetSuperTip(Me.HTMLUI_Questions, Nothing)
        Me.HTMLUI_Questions.TabIndex = 0
        Me.HTMLUI_Questions.Tag = ""
        Me.HTMLUI_Questions.Text = "<html/>"
        '
        'RadioButtonA
        '
        Me.ToolTipController1.SetAllowHtmlText(Me.RadioButtonA, DevExpress.Utils.DefaultBoolean.[False])
        Me.RadioButtonA.CheckAlign = System.Drawing.ContentAlignment.TopCenter
        Me.RadioButtonA.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonA.ForeColor = System.Drawing.Color.Transparent
        Me.RadioButtonA.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.RadioButtonA.Location = New System.Drawing.Point(414, 471)
        Me.RadioButtonA.Name = "RadioButtonA"
        Me.RadioButtonA.Size = New System.Drawing.Size(15, 15)
        Me.ToolTipController1.SetSuperTip(Me.RadioButtonA, Nothing)
        Me.RadioButtonA.TabIndex = 114
        Me.RadioButtonA.Tag = ""
        Me.RadioButtonA.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'txtFIBQuestion
        '
        Me.ToolTipController1.SetAllowHtmlText(Me.txtFIBQuestion, DevExpress.Utils.DefaultBoolean.[False])
        Me.txtFIBQuestion.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFIBQuestion.Location = New System.Drawing.Point(186, 7)
        Me.txtFIBQuestion.Name = "txtFIBQuestion"
        Me.txtFIBQuestion.Size = New System.Drawing.Size(640, 27)
        Me.ToolTipController1.SetSuperTip(Me.txtFIBQuestion, Nothing)
        Me.txtFIBQuestion.TabIndex = 111
        Me.txtFIBQuestion.Tag = "9999"
        '
        'lstOrdTree_Answer
        '
        Me.lstOrdTree_Answer.AllowDrop = True
        Me.ToolTipController1.SetAllowHtmlText(Me.lstOrdTree_Answer, DevExpress.Utils.DefaultBoolean.[False])
        Me.lstOrdTree_Answer.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lstOrdTree_Answer.Font = New System.Drawing.Font("Arial", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstOrdTree_Answer.ItemHeight = 17
        Me.lstOrdTree_Answer.Items.AddRange(New Object() {"lstOrderAnswer"})
        Me.lstOrdTree_Answer.Location = New System.Drawing.Point(610, 91)
        Me.lstOrdTree_Answer.Name = "lstOrdTree_Answer"
        Me.lstOrdTree_Answer.Size = New System.Drawing.Size(216, 376)
        Me.ToolTipController1.SetSuperTip(Me.lstOrdTree_Answer, Nothing)
        Me.lstOrdTree_Answer.TabIndex = 68
        Me.lstOrdTree_Answer.Tag = "9999"
        '
        'tvwQuestion
        '
        Me.tvwQuestion.AllowDrop = True
        Me.ToolTipController1.SetAllowHtmlText(Me.tvwQuestion, DevExpress.Utils.DefaultBoolean.[False])
        Me.tvwQuestion.BackColor = System.Drawing.Color.White
        Me.tvwQuestion.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tvwQuestion.Font = New System.Drawing.Font("Arial", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tvwQuestion.ImageIndex = 1
        Me.tvwQuestion.ImageList = Me.imlExam
        Me.tvwQuestion.Location = New System.Drawing.Point(186, 40)
        Me.tvwQuestion.Name = "tvwQuestion"
        TreeNode3.Name = ""
        TreeNode3.Text = "Item"
        Me.tvwQuestion.Nodes.AddRange(New System.Windows.Forms.TreeNode() {TreeNode3})
        Me.tvwQuestion.SelectedImageIndex = 0
        Me.tvwQuestion.Size = New System.Drawing.Size(192, 432)
        Me.tvwQuestion.Sorted = True
        Me.ToolTipController1.SetSuperTip(Me.tvwQuestion, Nothing)
        Me.tvwQuestion.TabIndex = 65
        Me.tvwQuestion.Tag = "9999"
        '
        'imlExam
        '
        Me.imlExam.ImageStream = CType(resources.GetObject("imlExam.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imlExam.TransparentColor = System.Drawing.Color.Gainsboro
        Me.imlExam.Images.SetKeyName(0, "folder.gif")
        Me.imlExam.Images.SetKeyName(1, "document.png")
        '
        'lstOrdTree_Question
        '
        Me.lstOrdTree_Question.AllowDrop = True
        Me.ToolTipController1.SetAllowHtmlText(Me.lstOrdTree_Question, DevExpress.Utils.DefaultBoolean.[False])
        Me.lstOrdTree_Question.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lstOrdTree_Question.Font = New System.Drawing.Font("Arial", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstOrdTree_Question.ItemHeight = 17
        Me.lstOrdTree_Question.Items.AddRange(New Object() {"lstOrderQuestion"})
        Me.lstOrdTree_Question.Location = New System.Drawing.Point(385, 91)
        Me.lstOrdTree_Question.Name = "lstOrdTree_Question"
        Me.lstOrdTree_Question.Size = New System.Drawing.Size(216, 376)
        Me.ToolTipController1.SetSuperTip(Me.lstOrdTree_Question, Nothing)
        Me.lstOrdTree_Question.TabIndex = 109
        Me.lstOrdTree_Question.Tag = "9999"
        '
        'btnDown
        '
        Me.ToolTipController1.SetAllowHtmlText(Me.btnDown, DevExpress.Utils.DefaultBoolean.[False])
        Me.btnDown.Font = New System.Drawing.Font("Verdana", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDown.ForeColor = System.Drawing.Color.Black
        Me.btnDown.Location = New System.Drawing.Point(506, 475)
        Me.btnDown.Name = "btnDown"
        Me.btnDown.Size = New System.Drawing.Size(56, 23)
        Me.ToolTipController1.SetSuperTip(Me.btnDown, Nothing)
        Me.btnDown.TabIndex = 107
        Me.btnDown.Text = "Down"
        '
        'tvwAnswers
        '
        Me.tvwAnswers.AllowDrop = True
        Me.ToolTipController1.SetAllowHtmlText(Me.tvwAnswers, DevExpress.Utils.DefaultBoolean.[False])
        Me.tvwAnswers.BackColor = System.Drawing.Color.White
        Me.tvwAnswers.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tvwAnswers.Cursor = System.Windows.Forms.Cursors.Hand
        Me.tvwAnswers.Font = New System.Drawing.Font("Arial", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tvwAnswers.ImageIndex = 0
        Me.tvwAnswers.ImageList = Me.imlExam
        Me.tvwAnswers.Indent = 51
        Me.tvwAnswers.ItemHeight = 48
        Me.tvwAnswers.Location = New System.Drawing.Point(-1, 41)
        Me.tvwAnswers.Name = "tvwAnswers"
        TreeNode4.ImageIndex = 1
        TreeNode4.Name = ""
        TreeNode4.SelectedImageIndex = 1
        TreeNode4.Text = "Item"
        Me.tvwAnswers.Nodes.AddRange(New System.Windows.Forms.TreeNode() {TreeNode4})
        Me.tvwAnswers.SelectedImageIndex = 1
        Me.tvwAnswers.Size = New System.Drawing.Size(176, 432)
        Me.tvwAnswers.Sorted = True
        Me.ToolTipController1.SetSuperTip(Me.tvwAnswers, Nothing)
        Me.tvwAnswers.TabIndex = 66
        Me.tvwAnswers.Tag = "9999"
        '
        'btnUp
        '
        Me.ToolTipController1.SetAllowHtmlText(Me.btnUp, DevExpress.Utils.DefaultBoolean.[False])
        Me.btnUp.Font = New System.Drawing.Font("Verdana", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUp.ForeColor = System.Drawing.Color.Black
        Me.btnUp.Location = New System.Drawing.Point(506, 502)
        Me.btnUp.Name = "btnUp"
        Me.btnUp.Size = New System.Drawing.Size(56, 23)
        Me.ToolTipController1.SetSuperTip(Me.btnUp, Nothing)
        Me.btnUp.TabIndex = 108
        Me.btnUp.Text = "Up"
        '
        'CheckBoxC
        '
        Me.ToolTipController1.SetAllowHtmlText(Me.CheckBoxC, DevExpress.Utils.DefaultBoolean.[False])
        Me.CheckBoxC.CheckAlign = System.Drawing.ContentAlignment.TopCenter
        Me.CheckBoxC.Location = New System.Drawing.Point(437, 532)
        Me.CheckBoxC.Name = "CheckBoxC"
        Me.CheckBoxC.Size = New System.Drawing.Size(16, 30)
        Me.ToolTipController1.SetSuperTip(Me.CheckBoxC, Nothing)
        Me.CheckBoxC.TabIndex = 30
        Me.CheckBoxC.TabStop = False
        Me.CheckBoxC.Tag = ""
        '
        'CheckBoxD
        '
        Me.ToolTipController1.SetAllowHtmlText(Me.CheckBoxD, DevExpress.Utils.DefaultBoolean.[False])
        Me.CheckBoxD.CheckAlign = System.Drawing.ContentAlignment.TopCenter
        Me.CheckBoxD.Location = New System.Drawing.Point(480, 466)
        Me.CheckBoxD.Name = "CheckBoxD"
        Me.CheckBoxD.Size = New System.Drawing.Size(16, 30)
        Me.ToolTipController1.SetSuperTip(Me.CheckBoxD, Nothing)
        Me.CheckBoxD.TabIndex = 29
        Me.CheckBoxD.TabStop = False
        Me.CheckBoxD.Tag = ""
        '
        'CheckBoxE
        '
        Me.ToolTipController1.SetAllowHtmlText(Me.CheckBoxE, DevExpress.Utils.DefaultBoolean.[False])
        Me.CheckBoxE.CheckAlign = System.Drawing.ContentAlignment.TopCenter
        Me.CheckBoxE.Location = New System.Drawing.Point(480, 497)
        Me.CheckBoxE.Name = "CheckBoxE"
        Me.CheckBoxE.Size = New System.Drawing.Size(16, 30)
        Me.ToolTipController1.SetSuperTip(Me.CheckBoxE, Nothing)
        Me.CheckBoxE.TabIndex = 32
        Me.CheckBoxE.TabStop = False
        Me.CheckBoxE.Tag = ""
        '
        'CheckBoxF
        '
        Me.ToolTipController1.SetAllowHtmlText(Me.CheckBoxF, DevExpress.Utils.DefaultBoolean.[False])
        Me.CheckBoxF.CheckAlign = System.Drawing.ContentAlignment.TopCenter
        Me.CheckBoxF.Location = New System.Drawing.Point(480, 525)
        Me.CheckBoxF.Name = "CheckBoxF"
        Me.CheckBoxF.Size = New System.Drawing.Size(16, 30)
        Me.ToolTipController1.SetSuperTip(Me.CheckBoxF, Nothing)
        Me.CheckBoxF.TabIndex = 35
        Me.CheckBoxF.TabStop = False
        Me.CheckBoxF.Tag = ""
        '
        'CheckBoxG
        '
        Me.ToolTipController1.SetAllowHtmlText(Me.CheckBoxG, DevExpress.Utils.DefaultBoolean.[False])
        Me.CheckBoxG.CheckAlign = System.Drawing.ContentAlignment.TopCenter
        Me.CheckBoxG.Location = New System.Drawing.Point(480, 553)
        Me.CheckBoxG.Name = "CheckBoxG"
        Me.CheckBoxG.Size = New System.Drawing.Size(16, 30)
        Me.ToolTipController1.SetSuperTip(Me.CheckBoxG, Nothing)
        Me.CheckBoxG.TabIndex = 34
        Me.CheckBoxG.TabStop = False
        Me.CheckBoxG.Tag = ""
        '
        'CheckBoxA
        '
        Me.ToolTipController1.SetAllowHtmlText(Me.CheckBoxA, DevExpress.Utils.DefaultBoolean.[False])
        Me.CheckBoxA.CheckAlign = System.Drawing.ContentAlignment.TopCenter
        Me.CheckBoxA.Location = New System.Drawing.Point(437, 469)
        Me.CheckBoxA.Name = "CheckBoxA"
        Me.CheckBoxA.Size = New System.Drawing.Size(16, 30)
        Me.ToolTipController1.SetSuperTip(Me.CheckBoxA, Nothing)
        Me.CheckBoxA.TabIndex = 33
        Me.CheckBoxA.TabStop = False
        Me.CheckBoxA.Tag = ""
        '
        'RadioButtonB
        '
        Me.ToolTipController1.SetAllowHtmlText(Me.RadioButtonB, DevExpress.Utils.DefaultBoolean.[False])
        Me.RadioButtonB.CheckAlign = System.Drawing.ContentAlignment.TopCenter
        Me.RadioButtonB.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonB.ForeColor = System.Drawing.Color.Transparent
        Me.RadioButtonB.Location = New System.Drawing.Point(414, 496)
        Me.RadioButtonB.Name = "RadioButtonB"
        Me.RadioButtonB.Size = New System.Drawing.Size(15, 15)
        Me.ToolTipController1.SetSuperTip(Me.RadioButtonB, Nothing)
        Me.RadioButtonB.TabIndex = 24
        Me.RadioButtonB.Tag = ""
        '
        'RadioButtonG
        '
        Me.ToolTipController1.SetAllowHtmlText(Me.RadioButtonG, DevExpress.Utils.DefaultBoolean.[False])
        Me.RadioButtonG.CheckAlign = System.Drawing.ContentAlignment.TopCenter
        Me.RadioButtonG.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonG.ForeColor = System.Drawing.Color.Transparent
        Me.RadioButtonG.Location = New System.Drawing.Point(463, 534)
        Me.RadioButtonG.Name = "RadioButtonG"
        Me.RadioButtonG.Size = New System.Drawing.Size(15, 15)
        Me.ToolTipController1.SetSuperTip(Me.RadioButtonG, Nothing)
        Me.RadioButtonG.TabIndex = 23
        Me.RadioButtonG.Tag = ""
        '
        'RadioButtonF
        '
        Me.ToolTipController1.SetAllowHtmlText(Me.RadioButtonF, DevExpress.Utils.DefaultBoolean.[False])
        Me.RadioButtonF.CheckAlign = System.Drawing.ContentAlignment.TopCenter
        Me.RadioButtonF.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonF.ForeColor = System.Drawing.Color.Transparent
        Me.RadioButtonF.Location = New System.Drawing.Point(463, 515)
        Me.RadioButtonF.Name = "RadioButtonF"
        Me.RadioButtonF.Size = New System.Drawing.Size(15, 15)
        Me.ToolTipController1.SetSuperTip(Me.RadioButtonF, Nothing)
        Me.RadioButtonF.TabIndex = 22
        Me.RadioButtonF.Tag = ""
        '
        'RadioButtonE
        '
        Me.ToolTipController1.SetAllowHtmlText(Me.RadioButtonE, DevExpress.Utils.DefaultBoolean.[False])
        Me.RadioButtonE.CheckAlign = System.Drawing.ContentAlignment.TopCenter
        Me.RadioButtonE.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonE.ForeColor = System.Drawing.Color.Transparent
        Me.RadioButtonE.Location = New System.Drawing.Point(463, 493)
        Me.RadioButtonE.Name = "RadioButtonE"
        Me.RadioButtonE.Size = New System.Drawing.Size(15, 15)
        Me.ToolTipController1.SetSuperTip(Me.RadioButtonE, Nothing)
        Me.RadioButtonE.TabIndex = 25
        Me.RadioButtonE.Tag = ""
        '
        'RadioButtonD
        '
        Me.ToolTipController1.SetAllowHtmlText(Me.RadioButtonD, DevExpress.Utils.DefaultBoolean.[False])
        Me.RadioButtonD.CheckAlign = System.Drawing.ContentAlignment.TopCenter
        Me.RadioButtonD.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonD.ForeColor = System.Drawing.Color.Transparent
        Me.RadioButtonD.Location = New System.Drawing.Point(463, 471)
        Me.RadioButtonD.Name = "RadioButtonD"
        Me.RadioButtonD.Size = New System.Drawing.Size(15, 15)
        Me.ToolTipController1.SetSuperTip(Me.RadioButtonD, Nothing)
        Me.RadioButtonD.TabIndex = 28
        Me.RadioButtonD.Tag = ""
        '
        'RadioButtonC
        '
        Me.ToolTipController1.SetAllowHtmlText(Me.RadioButtonC, DevExpress.Utils.DefaultBoolean.[False])
        Me.RadioButtonC.CheckAlign = System.Drawing.ContentAlignment.TopCenter
        Me.RadioButtonC.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonC.ForeColor = System.Drawing.Color.Transparent
        Me.RadioButtonC.Location = New System.Drawing.Point(413, 515)
        Me.RadioButtonC.Name = "RadioButtonC"
        Me.RadioButtonC.Size = New System.Drawing.Size(15, 15)
        Me.ToolTipController1.SetSuperTip(Me.RadioButtonC, Nothing)
        Me.RadioButtonC.TabIndex = 27
        Me.RadioButtonC.Tag = ""
        '
        'rtbQuestionB
        '
        Me.ToolTipController1.SetAllowHtmlText(Me.rtbQuestionB, DevExpress.Utils.DefaultBoolean.[False])
        Me.rtbQuestionB.Location = New System.Drawing.Point(568, 481)
        Me.rtbQuestionB.Name = "rtbQuestionB"
        Me.rtbQuestionB.Size = New System.Drawing.Size(56, 8)
        Me.ToolTipController1.SetSuperTip(Me.rtbQuestionB, Nothing)
        Me.rtbQuestionB.TabIndex = 19
        Me.rtbQuestionB.Tag = "9999"
        Me.rtbQuestionB.Text = ""
        Me.rtbQuestionB.Visible = False
        '
        'rtbQuestionC
        '
        Me.ToolTipController1.SetAllowHtmlText(Me.rtbQuestionC, DevExpress.Utils.DefaultBoolean.[False])
        Me.rtbQuestionC.Location = New System.Drawing.Point(568, 489)
        Me.rtbQuestionC.Name = "rtbQuestionC"
        Me.rtbQuestionC.Size = New System.Drawing.Size(56, 8)
        Me.ToolTipController1.SetSuperTip(Me.rtbQuestionC, Nothing)
        Me.rtbQuestionC.TabIndex = 20
        Me.rtbQuestionC.TabStop = False
        Me.rtbQuestionC.Tag = "9999"
        Me.rtbQuestionC.Text = ""
        Me.rtbQuestionC.Visible = False
        '
        'rtbQuestionD
        '
        Me.ToolTipController1.SetAllowHtmlText(Me.rtbQuestionD, DevExpress.Utils.DefaultBoolean.[False])
        Me.rtbQuestionD.Location = New System.Drawing.Point(568, 497)
        Me.rtbQuestionD.Name = "rtbQuestionD"
        Me.rtbQuestionD.Size = New System.Drawing.Size(56, 8)
        Me.ToolTipController1.SetSuperTip(Me.rtbQuestionD, Nothing)
        Me.rtbQuestionD.TabIndex = 21
        Me.rtbQuestionD.TabStop = False
        Me.rtbQuestionD.Tag = "9999"
        Me.rtbQuestionD.Text = ""
        Me.rtbQuestionD.Visible = False
        '
        'rtbQuestionE
        '
        Me.ToolTipController1.SetAllowHtmlText(Me.rtbQuestionE, DevExpress.Utils.DefaultBoolean.[False])
        Me.rtbQuestionE.Location = New System.Drawing.Point(568, 505)
        Me.rtbQuestionE.Name = "rtbQuestionE"
        Me.rtbQuestionE.Size = New System.Drawing.Size(56, 8)
        Me.ToolTipController1.SetSuperTip(Me.rtbQuestionE, Nothing)
        Me.rtbQuestionE.TabIndex = 18
        Me.rtbQuestionE.TabStop = False
        Me.rtbQuestionE.Tag = "9999"
        Me.rtbQuestionE.Text = ""
        Me.rtbQuestionE.Visible = False
        '
        'rtbQuestionF
        '
        Me.ToolTipController1.SetAllowHtmlText(Me.rtbQuestionF, DevExpress.Utils.DefaultBoolean.[False])
        Me.rtbQuestionF.Location = New System.Drawing.Point(568, 513)
        Me.rtbQuestionF.Name = "rtbQuestionF"
        Me.rtbQuestionF.Size = New System.Drawing.Size(56, 8)
        Me.ToolTipController1.SetSuperTip(Me.rtbQuestionF, Nothing)
        Me.rtbQuestionF.TabIndex = 15
        Me.rtbQuestionF.TabStop = False
        Me.rtbQuestionF.Tag = "9999"
        Me.rtbQuestionF.Text = ""
        Me.rtbQuestionF.Visible = False
        '
        'rtbQuestionG
        '
        Me.ToolTipController1.SetAllowHtmlText(Me.rtbQuestionG, DevExpress.Utils.DefaultBoolean.[False])
        Me.rtbQuestionG.Location = New System.Drawing.Point(568, 521)
        Me.rtbQuestionG.Name = "rtbQuestionG"
        Me.rtbQuestionG.Size = New System.Drawing.Size(56, 8)
        Me.ToolTipController1.SetSuperTip(Me.rtbQuestionG, Nothing)
        Me.rtbQuestionG.TabIndex = 16
        Me.rtbQuestionG.TabStop = False
        Me.rtbQuestionG.Tag = "9999"
        Me.rtbQuestionG.Text = ""
        Me.rtbQuestionG.Visible = False
        '
        'rtbQuestionA
        '
        Me.ToolTipController1.SetAllowHtmlText(Me.rtbQuestionA, DevExpress.Utils.DefaultBoolean.[False])
        Me.rtbQuestionA.Location = New System.Drawing.Point(568, 473)
        Me.rtbQuestionA.Name = "rtbQuestionA"
        Me.rtbQuestionA.Size = New System.Drawing.Size(56, 8)
        Me.ToolTipController1.SetSuperTip(Me.rtbQuestionA, Nothing)
        Me.rtbQuestionA.TabIndex = 17
        Me.rtbQuestionA.TabStop = False
        Me.rtbQuestionA.Tag = "9999"
        Me.rtbQuestionA.Text = ""
        Me.rtbQuestionA.Visible = False
        '
        'CheckBoxB
        '
        Me.ToolTipController1.SetAllowHtmlText(Me.CheckBoxB, DevExpress.Utils.DefaultBoolean.[False])
        Me.CheckBoxB.CheckAlign = System.Drawing.ContentAlignment.TopCenter
        Me.CheckBoxB.Location = New System.Drawing.Point(437, 498)
        Me.CheckBoxB.Name = "CheckBoxB"
        Me.CheckBoxB.Size = New System.Drawing.Size(16, 30)
        Me.ToolTipController1.SetSuperTip(Me.CheckBoxB, Nothing)
        Me.CheckBoxB.TabIndex = 31
        Me.CheckBoxB.TabStop = False
        Me.CheckBoxB.Tag = ""
        '
        'lstOrderCorAnswer
        '
        Me.ToolTipController1.SetAllowHtmlText(Me.lstOrderCorAnswer, DevExpress.Utils.DefaultBoolean.[False])
        Me.lstOrderCorAnswer.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lstOrderCorAnswer.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstOrderCorAnswer.Location = New System.Drawing.Point(282, 478)
        Me.lstOrderCorAnswer.Name = "lstOrderCorAnswer"
        Me.lstOrderCorAnswer.Size = New System.Drawing.Size(96, 41)
        Me.ToolTipController1.SetSuperTip(Me.lstOrderCorAnswer, Nothing)
        Me.lstOrderCorAnswer.TabIndex = 110
        Me.lstOrderCorAnswer.TabStop = False
        '
        'txtFill1
        '
        Me.txtFill1.AccessibleDescription = "Enter answer for Blank 4."
        Me.ToolTipController1.SetAllowHtmlText(Me.txtFill1, DevExpress.Utils.DefaultBoolean.[False])
        Me.txtFill1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFill1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFill1.Location = New System.Drawing.Point(392, 40)
        Me.txtFill1.Name = "txtFill1"
        Me.txtFill1.Size = New System.Drawing.Size(432, 21)
        Me.ToolTipController1.SetSuperTip(Me.txtFill1, Nothing)
        Me.txtFill1.TabIndex = 112
        Me.txtFill1.TabStop = False
        Me.txtFill1.Tag = "9999"
        Me.txtFill1.Visible = False
        '
        'txtFill4
        '
        Me.txtFill4.AccessibleDescription = "Enter answer for Blank 2."
        Me.ToolTipController1.SetAllowHtmlText(Me.txtFill4, DevExpress.Utils.DefaultBoolean.[False])
        Me.txtFill4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFill4.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFill4.Location = New System.Drawing.Point(392, 112)
        Me.txtFill4.Name = "txtFill4"
        Me.txtFill4.Size = New System.Drawing.Size(432, 21)
        Me.ToolTipController1.SetSuperTip(Me.txtFill4, Nothing)
        Me.txtFill4.TabIndex = 111
        Me.txtFill4.TabStop = False
        Me.txtFill4.Tag = "9999"
        Me.txtFill4.Visible = False
        '
        'txtFill3
        '
        Me.txtFill3.AccessibleDescription = "Enter answer for Blank 3."
        Me.ToolTipController1.SetAllowHtmlText(Me.txtFill3, DevExpress.Utils.DefaultBoolean.[False])
        Me.txtFill3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFill3.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFill3.Location = New System.Drawing.Point(392, 88)
        Me.txtFill3.Name = "txtFill3"
        Me.txtFill3.Size = New System.Drawing.Size(432, 21)
        Me.ToolTipController1.SetSuperTip(Me.txtFill3, Nothing)
        Me.txtFill3.TabIndex = 110
        Me.txtFill3.TabStop = False
        Me.txtFill3.Tag = "9999"
        Me.txtFill3.Visible = False
        '
        'txtFill2
        '
        Me.txtFill2.AccessibleDescription = "Enter answer for Blank 1."
        Me.ToolTipController1.SetAllowHtmlText(Me.txtFill2, DevExpress.Utils.DefaultBoolean.[False])
        Me.txtFill2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFill2.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFill2.Location = New System.Drawing.Point(392, 64)
        Me.txtFill2.Name = "txtFill2"
        Me.txtFill2.Size = New System.Drawing.Size(432, 21)
        Me.ToolTipController1.SetSuperTip(Me.txtFill2, Nothing)
        Me.txtFill2.TabIndex = 113
        Me.txtFill2.TabStop = False
        Me.txtFill2.Tag = "9999"
        Me.txtFill2.Visible = False
        '
        'HtmluiReview
        '
        Me.ToolTipController1.SetAllowHtmlText(Me.HtmluiReview, DevExpress.Utils.DefaultBoolean.[False])
        Me.HtmluiReview.AutoScroll = True
        Me.HtmluiReview.AutoScrollMinSize = New System.Drawing.Size(184, 616)
        Me.HtmluiReview.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.HtmluiReview.EnableMultithreading = False
        Me.HtmluiReview.IsOriginalTextCached = True
        Me.HtmluiReview.Location = New System.Drawing.Point(4, 32)
        Me.HtmluiReview.Margin = New System.Windows.Forms.Padding(0)
        Me.HtmluiReview.Name = "HtmluiReview"
        Me.HtmluiReview.ShowTitle = False
        Me.HtmluiReview.Size = New System.Drawing.Size(210, 631)
        Me.HtmluiReview.StartupDocument = ""
        Me.HtmluiReview.StartupFolder = ""
        Me.ToolTipController1.SetSuperTip(Me.HtmluiReview, Nothing)
        Me.HtmluiReview.TabIndex = 111
        Me.HtmluiReview.Tag = "9999"
        Me.HtmluiReview.Text = "<title>Review Table</title><html/>"
        Me.HtmluiReview.Title = "Review Table"
        '
        'lblQID
        '
        Me.ToolTipController1.SetAllowHtmlText(Me.lblQID, DevExpress.Utils.DefaultBoolean.[False])
        Me.lblQID.AutoSize = True
        Me.lblQID.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblQID.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblQID.ForeColor = System.Drawing.Color.Black
        Me.lblQID.Location = New System.Drawing.Point(467, 10)
        Me.lblQID.Name = "lblQID"
        Me.lblQID.Size = New System.Drawing.Size(32, 16)
        Me.ToolTipController1.SetSuperTip(Me.lblQID, Nothing)
        Me.lblQID.TabIndex = 105
        Me.lblQID.Tag = ""
        Me.lblQID.Text = "888"
        Me.lblQID.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblQID.Visible = False
        '
        'tabQuizzer
        '
        Me.ToolTipController1.SetAllowHtmlText(Me.tabQuizzer, DevExpress.Utils.DefaultBoolean.[False])
        Me.tabQuizzer.Controls.Add(Me.TabPage2)
        Me.tabQuizzer.Controls.Add(Me.tabScenario)
        Me.tabQuizzer.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabQuizzer.Location = New System.Drawing.Point(5, 35)
        Me.tabQuizzer.Margin = New System.Windows.Forms.Padding(0)
        Me.tabQuizzer.Name = "tabQuizzer"
        Me.tabQuizzer.Padding = New System.Drawing.Point(0, 0)
        Me.tabQuizzer.SelectedIndex = 0
        Me.tabQuizzer.Size = New System.Drawing.Size(883, 550)
        Me.ToolTipController1.SetSuperTip(Me.tabQuizzer, Nothing)
        Me.tabQuizzer.TabIndex = 108
        Me.tabQuizzer.Tag = ""
        '
        'TabPage2
        '
        Me.ToolTipController1.SetAllowHtmlText(Me.TabPage2, DevExpress.Utils.DefaultBoolean.[False])
        Me.TabPage2.AutoScroll = True
        Me.TabPage2.BackColor = System.Drawing.Color.White
        Me.TabPage2.Controls.Add(Me.pnlNotes)
        Me.TabPage2.Controls.Add(Me.HTMLUI_Questions)
        Me.TabPage2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabPage2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.TabPage2.Location = New System.Drawing.Point(4, 24)
        Me.TabPage2.Margin = New System.Windows.Forms.Padding(0)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(875, 522)
        Me.ToolTipController1.SetSuperTip(Me.TabPage2, Nothing)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Tag = ""
        Me.TabPage2.Text = "Question"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'pnlNotes
        '
        Me.ToolTipController1.SetAllowHtmlText(Me.pnlNotes, DevExpress.Utils.DefaultBoolean.[False])
        Me.pnlNotes.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.pnlNotes.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlNotes.Controls.Add(Me.btnNoteCancel)
        Me.pnlNotes.Controls.Add(Me.Label4)
        Me.pnlNotes.Controls.Add(Me.txtNote)
        Me.pnlNotes.Controls.Add(Me.btnSaveNote)
        Me.pnlNotes.Location = New System.Drawing.Point(279, 187)
        Me.pnlNotes.Name = "pnlNotes"
        Me.pnlNotes.Size = New System.Drawing.Size(364, 256)
        Me.ToolTipController1.SetSuperTip(Me.pnlNotes, Nothing)
        Me.pnlNotes.TabIndex = 116
        '
        'btnNoteCancel
        '
        Me.btnNoteCancel.AccessibleDescription = "Click to show answer."
        Me.btnNoteCancel.AccessibleName = "frmQuizzer_btnShowAnswer"
        Me.ToolTipController1.SetAllowHtmlText(Me.btnNoteCancel, DevExpress.Utils.DefaultBoolean.[False])
        Me.btnNoteCancel.BackColor = System.Drawing.SystemColors.Menu
        Me.btnNoteCancel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnNoteCancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNoteCancel.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNoteCancel.Location = New System.Drawing.Point(90, 228)
        Me.btnNoteCancel.Name = "btnNoteCancel"
        Me.btnNoteCancel.Size = New System.Drawing.Size(88, 24)
        Me.ToolTipController1.SetSuperTip(Me.btnNoteCancel, Nothing)
        Me.btnNoteCancel.TabIndex = 119
        Me.btnNoteCancel.Text = "&Cancel"
        Me.btnNoteCancel.UseVisualStyleBackColor = False
        '
        'Label4
        '
        Me.ToolTipController1.SetAllowHtmlText(Me.Label4, DevExpress.Utils.DefaultBoolean.[False])
        Me.Label4.Enabled = False
        Me.Label4.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label4.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(1, 4)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(80, 16)
        Me.ToolTipController1.SetSuperTip(Me.Label4, Nothing)
        Me.Label4.TabIndex = 118
        Me.Label4.Text = "Add Note:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'txtNote
        '
        Me.ToolTipController1.SetAllowHtmlText(Me.txtNote, DevExpress.Utils.DefaultBoolean.[False])
        Me.txtNote.BackColor = System.Drawing.Color.White
        Me.txtNote.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNote.Location = New System.Drawing.Point(13, 22)
        Me.txtNote.Multiline = True
        Me.txtNote.Name = "txtNote"
        Me.txtNote.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtNote.Size = New System.Drawing.Size(343, 200)
        Me.ToolTipController1.SetSuperTip(Me.txtNote, Nothing)
        Me.txtNote.TabIndex = 1
        Me.txtNote.Tag = "9999"
        '
        'btnSaveNote
        '
        Me.btnSaveNote.AccessibleDescription = "Click to show answer."
        Me.btnSaveNote.AccessibleName = "frmQuizzer_btnShowAnswer"
        Me.ToolTipController1.SetAllowHtmlText(Me.btnSaveNote, DevExpress.Utils.DefaultBoolean.[False])
        Me.btnSaveNote.BackColor = System.Drawing.SystemColors.Menu
        Me.btnSaveNote.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSaveNote.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSaveNote.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSaveNote.Location = New System.Drawing.Point(182, 228)
        Me.btnSaveNote.Name = "btnSaveNote"
        Me.btnSaveNote.Size = New System.Drawing.Size(88, 24)
        Me.ToolTipController1.SetSuperTip(Me.btnSaveNote, Nothing)
        Me.btnSaveNote.TabIndex = 116
        Me.btnSaveNote.Text = "&Save Note"
        Me.btnSaveNote.UseVisualStyleBackColor = False
        '
        'tabScenario
        '
        Me.ToolTipController1.SetAllowHtmlText(Me.tabScenario, DevExpress.Utils.DefaultBoolean.[False])
        Me.tabScenario.Controls.Add(Me.htmluiScenario)
        Me.tabScenario.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabScenario.ForeColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.tabScenario.Location = New System.Drawing.Point(4, 24)
        Me.tabScenario.Name = "tabScenario"
        Me.tabScenario.Size = New System.Drawing.Size(875, 522)
        Me.ToolTipController1.SetSuperTip(Me.tabScenario, Nothing)
        Me.tabScenario.TabIndex = 2
        Me.tabScenario.Text = "Case Scenario"
        Me.tabScenario.UseVisualStyleBackColor = True
        Me.tabScenario.Visible = False
        '
        'htmluiScenario
        '
        Me.ToolTipController1.SetAllowHtmlText(Me.htmluiScenario, DevExpress.Utils.DefaultBoolean.[False])
        Me.htmluiScenario.AutoScroll = True
        Me.htmluiScenario.AutoScrollMinSize = New System.Drawing.Size(849, 507)
        Me.htmluiScenario.BackColor = System.Drawing.Color.White
        Me.htmluiScenario.Dock = System.Windows.Forms.DockStyle.Fill
        Me.htmluiScenario.EnableMultithreading = False
        Me.htmluiScenario.IsOriginalTextCached = True
        Me.htmluiScenario.Location = New System.Drawing.Point(0, 0)
        Me.htmluiScenario.Name = "htmluiScenario"
        Me.htmluiScenario.ShowTitle = False
        Me.htmluiScenario.Size = New System.Drawing.Size(875, 522)
        Me.htmluiScenario.StartupDocument = ""
        Me.htmluiScenario.StartupFolder = ""
        Me.ToolTipController1.SetSuperTip(Me.htmluiScenario, Nothing)
        Me.htmluiScenario.TabIndex = 0
        Me.htmluiScenario.Text = "<html/>"
        '
        'ExamMenu
        '
        Me.ToolTipController1.SetAllowHtmlText(Me.ExamMenu, DevExpress.Utils.DefaultBoolean.[False])
        Me.ExamMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.printToolStripMenuItem, Me.reviewToolStripMenuItem, Me.showFeedbackToolStripMenuItem, Me.endToolStripMenuItem})
        Me.ExamMenu.Name = "contextMenuStrip1"
        Me.ExamMenu.Size = New System.Drawing.Size(161, 92)
        Me.ToolTipController1.SetSuperTip(Me.ExamMenu, Nothing)
        '
        'printToolStripMenuItem
        '
        Me.printToolStripMenuItem.Image = My.Resources.Resources.printer
        Me.printToolStripMenuItem.Name = "printToolStripMenuItem"
        Me.printToolStripMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.printToolStripMenuItem.Text = "Print"
        '
        'reviewToolStripMenuItem
        '
        Me.reviewToolStripMenuItem.Image = My.Resources.Resources.reload
        Me.reviewToolStripMenuItem.Name = "reviewToolStripMenuItem"
        Me.reviewToolStripMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.reviewToolStripMenuItem.Text = "Review"
        '
        'showFeedbackToolStripMenuItem
        '
        Me.showFeedbackToolStripMenuItem.Checked = True
        Me.showFeedbackToolStripMenuItem.CheckOnClick = True
        Me.showFeedbackToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.showFeedbackToolStripMenuItem.Name = "showFeedbackToolStripMenuItem"
        Me.showFeedbackToolStripMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.showFeedbackToolStripMenuItem.Text = "Show Feedback"
        '
        'endToolStripMenuItem
        '
        Me.endToolStripMenuItem.Image = My.Resources.Resources._stop
        Me.endToolStripMenuItem.Name = "endToolStripMenuItem"
        Me.endToolStripMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.endToolStripMenuItem.Text = "End"
        '
        'NotesMenu
        '
        Me.ToolTipController1.SetAllowHtmlText(Me.NotesMenu, DevExpress.Utils.DefaultBoolean.[False])
        Me.NotesMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.addNoteToolStripMenuItem, Me.viewNoteToolStripMenuItem, Me.viewALLNotesToolStripMenuItem})
        Me.NotesMenu.Name = "NotesMenu"
        Me.NotesMenu.Size = New System.Drawing.Size(234, 88)
        Me.ToolTipController1.SetSuperTip(Me.NotesMenu, Nothing)
        '
        'addNoteToolStripMenuItem
        '
        Me.addNoteToolStripMenuItem.Image = My.Resources.Resources.pencil1
        Me.addNoteToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.addNoteToolStripMenuItem.Name = "addNoteToolStripMenuItem"
        Me.addNoteToolStripMenuItem.Size = New System.Drawing.Size(233, 28)
        Me.addNoteToolStripMenuItem.Text = "Add Note"
        '
        'viewNoteToolStripMenuItem
        '
        Me.viewNoteToolStripMenuItem.Image = My.Resources.Resources.demo2
        Me.viewNoteToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.viewNoteToolStripMenuItem.Name = "viewNoteToolStripMenuItem"
        Me.viewNoteToolStripMenuItem.Size = New System.Drawing.Size(233, 28)
        Me.viewNoteToolStripMenuItem.Text = "View Note (Current Question)"
        '
        'viewALLNotesToolStripMenuItem
        '
        Me.viewALLNotesToolStripMenuItem.Image = My.Resources.Resources.filefind3
        Me.viewALLNotesToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.viewALLNotesToolStripMenuItem.Name = "viewALLNotesToolStripMenuItem"
        Me.viewALLNotesToolStripMenuItem.Size = New System.Drawing.Size(233, 28)
        Me.viewALLNotesToolStripMenuItem.Text = "View ALL Notes"
        '
        'HelpMenu
        '
        Me.ToolTipController1.SetAllowHtmlText(Me.HelpMenu, DevExpress.Utils.DefaultBoolean.[False])
        Me.HelpMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FeatureTourToolStripMenuItem, Me.helpToolStripMenuItem, Me.aboutToolStripMenuItem, Me.ContactUsToolStripMenuItem})
        Me.HelpMenu.Name = "HelpMenu"
        Me.HelpMenu.Size = New System.Drawing.Size(149, 92)
        Me.ToolTipController1.SetSuperTip(Me.HelpMenu, Nothing)
        '
        'FeatureTourToolStripMenuItem
        '
        Me.FeatureTourToolStripMenuItem.Image = My.Resources.Resources.document1
        Me.FeatureTourToolStripMenuItem.Name = "FeatureTourToolStripMenuItem"
        Me.FeatureTourToolStripMenuItem.Size = New System.Drawing.Size(148, 22)
        Me.FeatureTourToolStripMenuItem.Text = "Feature Tour"
        '
        'helpToolStripMenuItem
        '
        Me.helpToolStripMenuItem.Image = My.Resources.Resources.help_help
        Me.helpToolStripMenuItem.Name = "helpToolStripMenuItem"
        Me.helpToolStripMenuItem.Size = New System.Drawing.Size(148, 22)
        Me.helpToolStripMenuItem.Text = "Help"
        '
        'aboutToolStripMenuItem
        '
        Me.aboutToolStripMenuItem.Image = My.Resources.Resources.help_about
        Me.aboutToolStripMenuItem.Name = "aboutToolStripMenuItem"
        Me.aboutToolStripMenuItem.Size = New System.Drawing.Size(148, 22)
        Me.aboutToolStripMenuItem.Text = "About"
        '
        'ContactUsToolStripMenuItem
        '
        Me.ContactUsToolStripMenuItem.Image = My.Resources.Resources.help_contact_us
        Me.ContactUsToolStripMenuItem.Name = "ContactUsToolStripMenuItem"
        Me.ContactUsToolStripMenuItem.Size = New System.Drawing.Size(148, 22)
        Me.ContactUsToolStripMenuItem.Text = "Contact Us"
        '
        'QuestionMenu
        '
        Me.ToolTipController1.SetAllowHtmlText(Me.QuestionMenu, DevExpress.Utils.DefaultBoolean.[False])
        Me.QuestionMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.showAnswerToolStripMenuItem, Me.markQuestionToolStripMenuItem, Me.viewExplanationToolStripMenuItem})
        Me.QuestionMenu.Name = "QuestionMenu"
        Me.QuestionMenu.Size = New System.Drawing.Size(167, 70)
        Me.ToolTipController1.SetSuperTip(Me.QuestionMenu, Nothing)
        '
        'showAnswerToolStripMenuItem
        '
        Me.showAnswerToolStripMenuItem.Image = My.Resources.Resources.button_edit
        Me.showAnswerToolStripMenuItem.Name = "showAnswerToolStripMenuItem"
        Me.showAnswerToolStripMenuItem.Size = New System.Drawing.Size(166, 22)
        Me.showAnswerToolStripMenuItem.Text = "Show Answer"
        '
        'markQuestionToolStripMenuItem
        '
        Me.markQuestionToolStripMenuItem.Image = My.Resources.Resources.knewstuff
        Me.markQuestionToolStripMenuItem.Name = "markQuestionToolStripMenuItem"
        Me.markQuestionToolStripMenuItem.Size = New System.Drawing.Size(166, 22)
        Me.markQuestionToolStripMenuItem.Text = "Mark Question"
        '
        'viewExplanationToolStripMenuItem
        '
        Me.viewExplanationToolStripMenuItem.Image = My.Resources.Resources.explain
        Me.viewExplanationToolStripMenuItem.Name = "viewExplanationToolStripMenuItem"
        Me.viewExplanationToolStripMenuItem.Size = New System.Drawing.Size(166, 22)
        Me.viewExplanationToolStripMenuItem.Text = "View Explanation"
        '
        'lblTotal
        '
        Me.ToolTipController1.SetAllowHtmlText(Me.lblTotal, DevExpress.Utils.DefaultBoolean.[False])
        Me.lblTotal.AutoSize = True
        Me.lblTotal.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblTotal.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotal.ForeColor = System.Drawing.Color.Black
        Me.lblTotal.Location = New System.Drawing.Point(440, 10)
        Me.lblTotal.Name = "lblTotal"
        Me.lblTotal.Size = New System.Drawing.Size(32, 16)
        Me.ToolTipController1.SetSuperTip(Me.lblTotal, Nothing)
        Me.lblTotal.TabIndex = 174
        Me.lblTotal.Tag = ""
        Me.lblTotal.Text = "888"
        Me.lblTotal.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblTotal.Visible = False
        '
        'lblCurrentCount
        '
        Me.ToolTipController1.SetAllowHtmlText(Me.lblCurrentCount, DevExpress.Utils.DefaultBoolean.[False])
        Me.lblCurrentCount.AutoSize = True
        Me.lblCurrentCount.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblCurrentCount.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCurrentCount.ForeColor = System.Drawing.Color.Black
        Me.lblCurrentCount.Location = New System.Drawing.Point(413, 10)
        Me.lblCurrentCount.Name = "lblCurrentCount"
        Me.lblCurrentCount.Size = New System.Drawing.Size(32, 16)
        Me.ToolTipController1.SetSuperTip(Me.lblCurrentCount, Nothing)
        Me.lblCurrentCount.TabIndex = 175
        Me.lblCurrentCount.Tag = ""
        Me.lblCurrentCount.Text = "888"
        Me.lblCurrentCount.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblCurrentCount.Visible = False
        '
        'tmrCountdown
        '
        Me.tmrCountdown.Interval = 1000
        '
        'SkinEngine1
        '
        Me.SkinEngine1.SerialNumber = "YOUR_SKIN_ENGINE_SERIAL_NUMBER"
        Me.SkinEngine1.SkinFile = Nothing
        Me.SkinEngine1.SkinStreamMain = CType(resources.GetObject("SkinEngine1.SkinStreamMain"), System.IO.Stream)
        '
        'Label2
        '
        Me.ToolTipController1.SetAllowHtmlText(Me.Label2, DevExpress.Utils.DefaultBoolean.[False])
        Me.Label2.Location = New System.Drawing.Point(5, 671)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(43, 24)
        Me.ToolTipController1.SetSuperTip(Me.Label2, Nothing)
        Me.Label2.TabIndex = 176
        Me.Label2.Text = " "
        '
        'Label3
        '
        Me.ToolTipController1.SetAllowHtmlText(Me.Label3, DevExpress.Utils.DefaultBoolean.[False])
        Me.Label3.Location = New System.Drawing.Point(112, 670)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(40, 23)
        Me.ToolTipController1.SetSuperTip(Me.Label3, Nothing)
        Me.Label3.TabIndex = 177
        Me.Label3.Text = " "
        '
        'AquaGauge1
        '
        Me.ToolTipController1.SetAllowHtmlText(Me.AquaGauge1, DevExpress.Utils.DefaultBoolean.[False])
        Me.AquaGauge1.BackColor = System.Drawing.Color.Transparent
        Me.AquaGauge1.DialColor = System.Drawing.Color.Lavender
        Me.AquaGauge1.DialText = Nothing
        Me.AquaGauge1.ForeColor = System.Drawing.Color.Black
        Me.AquaGauge1.Glossiness = 11.36364!
        Me.AquaGauge1.Location = New System.Drawing.Point(6, 581)
        Me.AquaGauge1.MaxValue = 15.0!
        Me.AquaGauge1.MinValue = 0!
        Me.AquaGauge1.Name = "AquaGauge1"
        Me.AquaGauge1.NoOfDivisions = 5
        Me.AquaGauge1.NoOfSubDivisions = 2
        Me.AquaGauge1.RecommendedValue = 0!
        Me.AquaGauge1.Size = New System.Drawing.Size(150, 150)
        Me.ToolTipController1.SetSuperTip(Me.AquaGauge1, Nothing)
        Me.AquaGauge1.TabIndex = 0
        Me.AquaGauge1.Tag = "9999"
        Me.AquaGauge1.ThresholdPercent = 0!
        Me.AquaGauge1.Value = 1.0!
        '
        'pnlFeedBack
        '
        Me.ToolTipController1.SetAllowHtmlText(Me.pnlFeedBack, DevExpress.Utils.DefaultBoolean.[False])
        Me.pnlFeedBack.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlFeedBack.Controls.Add(Me.btnFeedBackExplanation)
        Me.pnlFeedBack.Controls.Add(Me.btnFeedBackClose)
        Me.pnlFeedBack.Controls.Add(Me.chkFeedBackPNL)
        Me.pnlFeedBack.Controls.Add(Me.Label5)
        Me.pnlFeedBack.Controls.Add(Me.btnFeedBackNext)
        Me.pnlFeedBack.Controls.Add(Me.btnFeedBackShowAnswer)
        Me.pnlFeedBack.Controls.Add(Me.btnFeedBackTryAgain)
        Me.pnlFeedBack.Location = New System.Drawing.Point(207, 221)
        Me.pnlFeedBack.Name = "pnlFeedBack"
        Me.pnlFeedBack.Size = New System.Drawing.Size(450, 125)
        Me.ToolTipController1.SetSuperTip(Me.pnlFeedBack, Nothing)
        Me.pnlFeedBack.TabIndex = 179
        '
        'btnFeedBackExplanation
        '
        Me.ToolTipController1.SetAllowHtmlText(Me.btnFeedBackExplanation, DevExpress.Utils.DefaultBoolean.[False])
        Me.btnFeedBackExplanation.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFeedBackExplanation.Location = New System.Drawing.Point(339, 55)
        Me.btnFeedBackExplanation.Name = "btnFeedBackExplanation"
        Me.btnFeedBackExplanation.Size = New System.Drawing.Size(101, 23)
        Me.ToolTipController1.SetSuperTip(Me.btnFeedBackExplanation, Nothing)
        Me.btnFeedBackExplanation.TabIndex = 181
        Me.btnFeedBackExplanation.Text = "&Explanation"
        Me.btnFeedBackExplanation.UseVisualStyleBackColor = True
        '
        'btnFeedBackClose
        '
        Me.ToolTipController1.SetAllowHtmlText(Me.btnFeedBackClose, DevExpress.Utils.DefaultBoolean.[False])
        Me.btnFeedBackClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFeedBackClose.Location = New System.Drawing.Point(386, 90)
        Me.btnFeedBackClose.Name = "btnFeedBackClose"
        Me.btnFeedBackClose.Size = New System.Drawing.Size(54, 23)
        Me.ToolTipController1.SetSuperTip(Me.btnFeedBackClose, Nothing)
        Me.btnFeedBackClose.TabIndex = 180
        Me.btnFeedBackClose.Text = "&Close"
        Me.btnFeedBackClose.UseVisualStyleBackColor = True
        '
        'chkFeedBackPNL
        '
        Me.ToolTipController1.SetAllowHtmlText(Me.chkFeedBackPNL, DevExpress.Utils.DefaultBoolean.[False])
        Me.chkFeedBackPNL.AutoSize = True
        Me.chkFeedBackPNL.CheckAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.chkFeedBackPNL.Checked = True
        Me.chkFeedBackPNL.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkFeedBackPNL.Location = New System.Drawing.Point(7, 98)
        Me.chkFeedBackPNL.Name = "chkFeedBackPNL"
        Me.chkFeedBackPNL.Size = New System.Drawing.Size(104, 17)
        Me.ToolTipController1.SetSuperTip(Me.chkFeedBackPNL, Nothing)
        Me.chkFeedBackPNL.TabIndex = 179
        Me.chkFeedBackPNL.Text = "Show Feedback"
        Me.chkFeedBackPNL.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.ToolTipController1.SetAllowHtmlText(Me.Label5, DevExpress.Utils.DefaultBoolean.[False])
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(163, 13)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(122, 16)
        Me.ToolTipController1.SetSuperTip(Me.Label5, Nothing)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "Incorrect Answer"
        '
        'btnFeedBackNext
        '
        Me.ToolTipController1.SetAllowHtmlText(Me.btnFeedBackNext, DevExpress.Utils.DefaultBoolean.[False])
        Me.btnFeedBackNext.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFeedBackNext.Location = New System.Drawing.Point(230, 55)
        Me.btnFeedBackNext.Name = "btnFeedBackNext"
        Me.btnFeedBackNext.Size = New System.Drawing.Size(101, 23)
        Me.ToolTipController1.SetSuperTip(Me.btnFeedBackNext, Nothing)
        Me.btnFeedBackNext.TabIndex = 2
        Me.btnFeedBackNext.Text = "S&kip Question"
        Me.btnFeedBackNext.UseVisualStyleBackColor = True
        '
        'btnFeedBackShowAnswer
        '
        Me.ToolTipController1.SetAllowHtmlText(Me.btnFeedBackShowAnswer, DevExpress.Utils.DefaultBoolean.[False])
        Me.btnFeedBackShowAnswer.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFeedBackShowAnswer.Location = New System.Drawing.Point(120, 55)
        Me.btnFeedBackShowAnswer.Name = "btnFeedBackShowAnswer"
        Me.btnFeedBackShowAnswer.Size = New System.Drawing.Size(102, 23)
        Me.ToolTipController1.SetSuperTip(Me.btnFeedBackShowAnswer, Nothing)
        Me.btnFeedBackShowAnswer.TabIndex = 1
        Me.btnFeedBackShowAnswer.Text = "&Show Answer"
        Me.btnFeedBackShowAnswer.UseVisualStyleBackColor = True
        '
        'btnFeedBackTryAgain
        '
        Me.ToolTipController1.SetAllowHtmlText(Me.btnFeedBackTryAgain, DevExpress.Utils.DefaultBoolean.[False])
        Me.btnFeedBackTryAgain.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFeedBackTryAgain.Location = New System.Drawing.Point(8, 55)
        Me.btnFeedBackTryAgain.Name = "btnFeedBackTryAgain"
        Me.btnFeedBackTryAgain.Size = New System.Drawing.Size(102, 23)
        Me.ToolTipController1.SetSuperTip(Me.btnFeedBackTryAgain, Nothing)
        Me.btnFeedBackTryAgain.TabIndex = 0
        Me.btnFeedBackTryAgain.Text = "&Try Again"
        Me.btnFeedBackTryAgain.UseVisualStyleBackColor = True
        '
        'lblQIDStatus
        '
        Me.ToolTipController1.SetAllowHtmlText(Me.lblQIDStatus, DevExpress.Utils.DefaultBoolean.[False])
        Me.lblQIDStatus.BackColor = System.Drawing.Color.Transparent
        Me.lblQIDStatus.Location = New System.Drawing.Point(4, 27)
        Me.lblQIDStatus.Name = "lblQIDStatus"
        Me.lblQIDStatus.Size = New System.Drawing.Size(345, 16)
        Me.ToolTipController1.SetSuperTip(Me.lblQIDStatus, Nothing)
        Me.lblQIDStatus.TabIndex = 182
        Me.lblQIDStatus.Text = "Question 888 of 888 QID(888)"
        Me.lblQIDStatus.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox1
        '
        Me.ToolTipController1.SetAllowHtmlText(Me.GroupBox1, DevExpress.Utils.DefaultBoolean.[False])
        Me.GroupBox1.Controls.Add(Me.lblCategory)
        Me.GroupBox1.Controls.Add(Me.lblQIDStatus)
        Me.GroupBox1.Location = New System.Drawing.Point(536, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(352, 49)
        Me.ToolTipController1.SetSuperTip(Me.GroupBox1, Nothing)
        Me.GroupBox1.TabIndex = 183
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Tag = ""
        '
        'lblCategory
        '
        Me.ToolTipController1.SetAllowHtmlText(Me.lblCategory, DevExpress.Utils.DefaultBoolean.[False])
        Me.lblCategory.BackColor = System.Drawing.Color.Transparent
        Me.lblCategory.Location = New System.Drawing.Point(3, 10)
        Me.lblCategory.Name = "lblCategory"
        Me.lblCategory.Size = New System.Drawing.Size(345, 18)
        Me.ToolTipController1.SetSuperTip(Me.lblCategory, Nothing)
        Me.lblCategory.TabIndex = 182
        Me.lblCategory.Text = "Category: "
        '
        'ToolTipController1
        '
        Me.ToolTipController1.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.ToolTipController1.AppearanceTitle.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.ToolTipController1.AppearanceTitle.Options.UseFont = True
        Me.ToolTipController1.IconSize = DevExpress.Utils.ToolTipIconSize.Small
        Me.ToolTipController1.InitialDelay = 2000
        Me.ToolTipController1.Rounded = True
        Me.ToolTipController1.RoundRadius = 15
        Me.ToolTipController1.ToolTipType = DevExpress.Utils.ToolTipType.SuperTip
        '
        'picNoClock
        '
        Me.ToolTipController1.SetAllowHtmlText(Me.picNoClock, DevExpress.Utils.DefaultBoolean.[False])
        Me.picNoClock.Image = My.Resources.Resources.no_clock
        Me.picNoClock.Location = New System.Drawing.Point(14, 586)
        Me.picNoClock.Name = "picNoClock"
        Me.picNoClock.Size = New System.Drawing.Size(142, 87)
        Me.ToolTipController1.SetSuperTip(Me.picNoClock, Nothing)
        Me.picNoClock.TabIndex = 185
        Me.picNoClock.TabStop = False
        '
        'btnExplaination
        '
        Me.ToolTipController1.SetAllowHtmlText(Me.btnExplaination, DevExpress.Utils.DefaultBoolean.[False])
        Me.btnExplaination.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExplaination.Arrow = RibbonStyle.RibbonMenuButton.e_arrow.none
        Me.btnExplaination.BackColor = System.Drawing.Color.Transparent
        Me.btnExplaination.ColorBase = System.Drawing.Color.FromArgb(CType(CType(135, Byte), Integer), CType(CType(172, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.btnExplaination.ColorBaseStroke = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(52, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.btnExplaination.ColorOn = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(78, Byte), Integer))
        Me.btnExplaination.ColorOnStroke = System.Drawing.Color.FromArgb(CType(CType(196, Byte), Integer), CType(CType(177, Byte), Integer), CType(CType(118, Byte), Integer))
        Me.btnExplaination.ColorPress = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnExplaination.ColorPressStroke = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnExplaination.FadingSpeed = 0
        Me.btnExplaination.FlatAppearance.BorderSize = 0
        Me.btnExplaination.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnExplaination.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExplaination.ForeColor = System.Drawing.Color.DarkBlue
        Me.btnExplaination.GroupPos = RibbonStyle.RibbonMenuButton.e_groupPos.none
        Me.btnExplaination.Image = My.Resources.Resources.explain
        Me.btnExplaination.ImageLocation = RibbonStyle.RibbonMenuButton.e_imagelocation.left
        Me.btnExplaination.ImageOffset = 5
        Me.btnExplaination.IsPressed = False
        Me.btnExplaination.KeepPress = False
        Me.btnExplaination.Location = New System.Drawing.Point(354, 597)
        Me.btnExplaination.Margin = New System.Windows.Forms.Padding(6)
        Me.btnExplaination.MaxImageSize = New System.Drawing.Point(38, 0)
        Me.btnExplaination.MenuPos = New System.Drawing.Point(0, 0)
        Me.btnExplaination.Name = "btnExplaination"
        Me.btnExplaination.Radius = 8
        Me.btnExplaination.ShowBase = RibbonStyle.RibbonMenuButton.e_showbase.rectangle
        Me.btnExplaination.Size = New System.Drawing.Size(105, 67)
        Me.btnExplaination.SplitButton = RibbonStyle.RibbonMenuButton.e_splitbutton.none
        Me.btnExplaination.SplitDistance = 0
        Me.ToolTipController1.SetSuperTip(Me.btnExplaination, Nothing)
        Me.btnExplaination.TabIndex = 180
        Me.btnExplaination.Tag = "9999"
        Me.btnExplaination.Text = "Explanation"
        Me.btnExplaination.Title = ""
        Me.btnExplaination.UseVisualStyleBackColor = True
        '
        'picMarked
        '
        Me.ToolTipController1.SetAllowHtmlText(Me.picMarked, DevExpress.Utils.DefaultBoolean.[False])
        Me.picMarked.BackColor = System.Drawing.Color.White
        Me.picMarked.BackgroundImage = My.Resources.Resources.marked
        Me.picMarked.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.picMarked.Location = New System.Drawing.Point(812, 514)
        Me.picMarked.Name = "picMarked"
        Me.picMarked.Size = New System.Drawing.Size(71, 65)
        Me.ToolTipController1.SetSuperTip(Me.picMarked, Nothing)
        Me.picMarked.TabIndex = 112
        Me.picMarked.TabStop = False
        '
        'btnSendFeedback
        '
        Me.ToolTipController1.SetAllowHtmlText(Me.btnSendFeedback, DevExpress.Utils.DefaultBoolean.[False])
        Me.btnSendFeedback.Arrow = RibbonStyle.RibbonMenuButton.e_arrow.none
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
        Me.btnSendFeedback.GroupPos = RibbonStyle.RibbonMenuButton.e_groupPos.none
        Me.btnSendFeedback.Image = My.Resources.Resources.help_contact_us
        Me.btnSendFeedback.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSendFeedback.ImageLocation = RibbonStyle.RibbonMenuButton.e_imagelocation.bottom
        Me.btnSendFeedback.ImageOffset = 4
        Me.btnSendFeedback.IsPressed = False
        Me.btnSendFeedback.KeepPress = False
        Me.btnSendFeedback.Location = New System.Drawing.Point(358, 6)
        Me.btnSendFeedback.MaxImageSize = New System.Drawing.Point(0, 0)
        Me.btnSendFeedback.MenuPos = New System.Drawing.Point(0, 0)
        Me.btnSendFeedback.Name = "btnSendFeedback"
        Me.btnSendFeedback.Radius = 6
        Me.btnSendFeedback.ShowBase = RibbonStyle.RibbonMenuButton.e_showbase.rectangle
        Me.btnSendFeedback.Size = New System.Drawing.Size(92, 24)
        Me.btnSendFeedback.SplitButton = RibbonStyle.RibbonMenuButton.e_splitbutton.none
        Me.btnSendFeedback.SplitDistance = 0
        Me.ToolTipController1.SetSuperTip(Me.btnSendFeedback, Nothing)
        Me.btnSendFeedback.TabIndex = 181
        Me.btnSendFeedback.Tag = "9999"
        Me.btnSendFeedback.Text = "Feedback"
        Me.btnSendFeedback.Title = ""
        Me.btnSendFeedback.UseVisualStyleBackColor = True
        Me.btnSendFeedback.Visible = False
        '
        'ribbonMenu_Exam
        '
        Me.ToolTipController1.SetAllowHtmlText(Me.ribbonMenu_Exam, DevExpress.Utils.DefaultBoolean.[False])
        Me.ribbonMenu_Exam.Arrow = RibbonStyle.RibbonMenuButton.e_arrow.center
        Me.ribbonMenu_Exam.BackColor = System.Drawing.Color.Transparent
        Me.ribbonMenu_Exam.ColorBase = System.Drawing.Color.FromArgb(CType(CType(135, Byte), Integer), CType(CType(172, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.ribbonMenu_Exam.ColorBaseStroke = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(52, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.ribbonMenu_Exam.ColorOn = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(78, Byte), Integer))
        Me.ribbonMenu_Exam.ColorOnStroke = System.Drawing.Color.FromArgb(CType(CType(196, Byte), Integer), CType(CType(177, Byte), Integer), CType(CType(118, Byte), Integer))
        Me.ribbonMenu_Exam.ColorPress = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ribbonMenu_Exam.ColorPressStroke = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ribbonMenu_Exam.ContextMenuStrip = Me.ExamMenu
        Me.ribbonMenu_Exam.FadingSpeed = 20
        Me.ribbonMenu_Exam.FlatAppearance.BorderSize = 0
        Me.ribbonMenu_Exam.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ribbonMenu_Exam.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ribbonMenu_Exam.ForeColor = System.Drawing.Color.DarkBlue
        Me.ribbonMenu_Exam.GroupPos = RibbonStyle.RibbonMenuButton.e_groupPos.none
        Me.ribbonMenu_Exam.Image = My.Resources.Resources.document_open
        Me.ribbonMenu_Exam.ImageLocation = RibbonStyle.RibbonMenuButton.e_imagelocation.top
        Me.ribbonMenu_Exam.ImageOffset = 2
        Me.ribbonMenu_Exam.IsPressed = False
        Me.ribbonMenu_Exam.KeepPress = False
        Me.ribbonMenu_Exam.Location = New System.Drawing.Point(8, 6)
        Me.ribbonMenu_Exam.MaxImageSize = New System.Drawing.Point(0, 0)
        Me.ribbonMenu_Exam.MenuPos = New System.Drawing.Point(0, 0)
        Me.ribbonMenu_Exam.Name = "ribbonMenu_Exam"
        Me.ribbonMenu_Exam.Radius = 4
        Me.ribbonMenu_Exam.ShowBase = RibbonStyle.RibbonMenuButton.e_showbase.rectangle
        Me.ribbonMenu_Exam.Size = New System.Drawing.Size(74, 24)
        Me.ribbonMenu_Exam.SplitButton = RibbonStyle.RibbonMenuButton.e_splitbutton.none
        Me.ribbonMenu_Exam.SplitDistance = 14
        Me.ToolTipController1.SetSuperTip(Me.ribbonMenu_Exam, Nothing)
        Me.ribbonMenu_Exam.TabIndex = 162
        Me.ribbonMenu_Exam.Tag = "9999"
        Me.ribbonMenu_Exam.Text = "Exam"
        Me.ribbonMenu_Exam.Title = ""
        Me.ribbonMenu_Exam.UseVisualStyleBackColor = True
        '
        'ribbonMenu_Question
        '
        Me.ToolTipController1.SetAllowHtmlText(Me.ribbonMenu_Question, DevExpress.Utils.DefaultBoolean.[False])
        Me.ribbonMenu_Question.Arrow = RibbonStyle.RibbonMenuButton.e_arrow.center
        Me.ribbonMenu_Question.BackColor = System.Drawing.Color.Transparent
        Me.ribbonMenu_Question.ColorBase = System.Drawing.Color.FromArgb(CType(CType(135, Byte), Integer), CType(CType(172, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.ribbonMenu_Question.ColorBaseStroke = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(52, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.ribbonMenu_Question.ColorOn = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(78, Byte), Integer))
        Me.ribbonMenu_Question.ColorOnStroke = System.Drawing.Color.FromArgb(CType(CType(196, Byte), Integer), CType(CType(177, Byte), Integer), CType(CType(118, Byte), Integer))
        Me.ribbonMenu_Question.ColorPress = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ribbonMenu_Question.ColorPressStroke = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ribbonMenu_Question.ContextMenuStrip = Me.QuestionMenu
        Me.ribbonMenu_Question.FadingSpeed = 20
        Me.ribbonMenu_Question.FlatAppearance.BorderSize = 0
        Me.ribbonMenu_Question.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ribbonMenu_Question.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ribbonMenu_Question.ForeColor = System.Drawing.Color.DarkBlue
        Me.ribbonMenu_Question.GroupPos = RibbonStyle.RibbonMenuButton.e_groupPos.none
        Me.ribbonMenu_Question.Image = My.Resources.Resources.gnome_settings_font
        Me.ribbonMenu_Question.ImageLocation = RibbonStyle.RibbonMenuButton.e_imagelocation.top
        Me.ribbonMenu_Question.ImageOffset = 2
        Me.ribbonMenu_Question.IsPressed = False
        Me.ribbonMenu_Question.KeepPress = False
        Me.ribbonMenu_Question.Location = New System.Drawing.Point(85, 6)
        Me.ribbonMenu_Question.MaxImageSize = New System.Drawing.Point(0, 0)
        Me.ribbonMenu_Question.MenuPos = New System.Drawing.Point(0, 0)
        Me.ribbonMenu_Question.Name = "ribbonMenu_Question"
        Me.ribbonMenu_Question.Radius = 4
        Me.ribbonMenu_Question.ShowBase = RibbonStyle.RibbonMenuButton.e_showbase.rectangle
        Me.ribbonMenu_Question.Size = New System.Drawing.Size(96, 24)
        Me.ribbonMenu_Question.SplitButton = RibbonStyle.RibbonMenuButton.e_splitbutton.none
        Me.ribbonMenu_Question.SplitDistance = 14
        Me.ToolTipController1.SetSuperTip(Me.ribbonMenu_Question, Nothing)
        Me.ribbonMenu_Question.TabIndex = 164
        Me.ribbonMenu_Question.Tag = "9999"
        Me.ribbonMenu_Question.Text = "Question"
        Me.ribbonMenu_Question.Title = ""
        Me.ribbonMenu_Question.UseVisualStyleBackColor = True
        '
        'btnShowAnswer
        '
        Me.ToolTipController1.SetAllowHtmlText(Me.btnShowAnswer, DevExpress.Utils.DefaultBoolean.[False])
        Me.btnShowAnswer.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnShowAnswer.Arrow = RibbonStyle.RibbonMenuButton.e_arrow.none
        Me.btnShowAnswer.BackColor = System.Drawing.Color.Transparent
        Me.btnShowAnswer.ColorBase = System.Drawing.Color.FromArgb(CType(CType(135, Byte), Integer), CType(CType(172, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.btnShowAnswer.ColorBaseStroke = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(52, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.btnShowAnswer.ColorOn = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(78, Byte), Integer))
        Me.btnShowAnswer.ColorOnStroke = System.Drawing.Color.FromArgb(CType(CType(196, Byte), Integer), CType(CType(177, Byte), Integer), CType(CType(118, Byte), Integer))
        Me.btnShowAnswer.ColorPress = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnShowAnswer.ColorPressStroke = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnShowAnswer.FadingSpeed = 0
        Me.btnShowAnswer.FlatAppearance.BorderSize = 0
        Me.btnShowAnswer.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnShowAnswer.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnShowAnswer.ForeColor = System.Drawing.Color.DarkBlue
        Me.btnShowAnswer.GroupPos = RibbonStyle.RibbonMenuButton.e_groupPos.none
        Me.btnShowAnswer.Image = CType(resources.GetObject("btnShowAnswer.Image"), System.Drawing.Image)
        Me.btnShowAnswer.ImageLocation = RibbonStyle.RibbonMenuButton.e_imagelocation.left
        Me.btnShowAnswer.ImageOffset = 5
        Me.btnShowAnswer.IsPressed = False
        Me.btnShowAnswer.KeepPress = False
        Me.btnShowAnswer.Location = New System.Drawing.Point(462, 597)
        Me.btnShowAnswer.Margin = New System.Windows.Forms.Padding(6)
        Me.btnShowAnswer.MaxImageSize = New System.Drawing.Point(38, 0)
        Me.btnShowAnswer.MenuPos = New System.Drawing.Point(0, 0)
        Me.btnShowAnswer.Name = "btnShowAnswer"
        Me.btnShowAnswer.Radius = 8
        Me.btnShowAnswer.ShowBase = RibbonStyle.RibbonMenuButton.e_showbase.rectangle
        Me.btnShowAnswer.Size = New System.Drawing.Size(105, 67)
        Me.btnShowAnswer.SplitButton = RibbonStyle.RibbonMenuButton.e_splitbutton.none
        Me.btnShowAnswer.SplitDistance = 0
        Me.ToolTipController1.SetSuperTip(Me.btnShowAnswer, Nothing)
        Me.btnShowAnswer.TabIndex = 184
        Me.btnShowAnswer.Tag = "9999"
        Me.btnShowAnswer.Text = "Show Answer"
        Me.btnShowAnswer.Title = ""
        Me.btnShowAnswer.UseVisualStyleBackColor = True
        '
        'ribbonMenu_Notes
        '
        Me.ToolTipController1.SetAllowHtmlText(Me.ribbonMenu_Notes, DevExpress.Utils.DefaultBoolean.[False])
        Me.ribbonMenu_Notes.Arrow = RibbonStyle.RibbonMenuButton.e_arrow.center
        Me.ribbonMenu_Notes.BackColor = System.Drawing.Color.Transparent
        Me.ribbonMenu_Notes.ColorBase = System.Drawing.Color.FromArgb(CType(CType(135, Byte), Integer), CType(CType(172, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.ribbonMenu_Notes.ColorBaseStroke = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(52, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.ribbonMenu_Notes.ColorOn = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(78, Byte), Integer))
        Me.ribbonMenu_Notes.ColorOnStroke = System.Drawing.Color.FromArgb(CType(CType(196, Byte), Integer), CType(CType(177, Byte), Integer), CType(CType(118, Byte), Integer))
        Me.ribbonMenu_Notes.ColorPress = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ribbonMenu_Notes.ColorPressStroke = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ribbonMenu_Notes.ContextMenuStrip = Me.NotesMenu
        Me.ribbonMenu_Notes.FadingSpeed = 20
        Me.ribbonMenu_Notes.FlatAppearance.BorderSize = 0
        Me.ribbonMenu_Notes.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ribbonMenu_Notes.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ribbonMenu_Notes.ForeColor = System.Drawing.Color.DarkBlue
        Me.ribbonMenu_Notes.GroupPos = RibbonStyle.RibbonMenuButton.e_groupPos.none
        Me.ribbonMenu_Notes.Image = My.Resources.Resources.kedit
        Me.ribbonMenu_Notes.ImageLocation = RibbonStyle.RibbonMenuButton.e_imagelocation.top
        Me.ribbonMenu_Notes.ImageOffset = 2
        Me.ribbonMenu_Notes.IsPressed = False
        Me.ribbonMenu_Notes.KeepPress = False
        Me.ribbonMenu_Notes.Location = New System.Drawing.Point(184, 6)
        Me.ribbonMenu_Notes.MaxImageSize = New System.Drawing.Point(0, 0)
        Me.ribbonMenu_Notes.MenuPos = New System.Drawing.Point(0, 0)
        Me.ribbonMenu_Notes.Name = "ribbonMenu_Notes"
        Me.ribbonMenu_Notes.Radius = 4
        Me.ribbonMenu_Notes.ShowBase = RibbonStyle.RibbonMenuButton.e_showbase.rectangle
        Me.ribbonMenu_Notes.Size = New System.Drawing.Size(86, 24)
        Me.ribbonMenu_Notes.SplitButton = RibbonStyle.RibbonMenuButton.e_splitbutton.none
        Me.ribbonMenu_Notes.SplitDistance = 14
        Me.ToolTipController1.SetSuperTip(Me.ribbonMenu_Notes, Nothing)
        Me.ribbonMenu_Notes.TabIndex = 163
        Me.ribbonMenu_Notes.Tag = "9999"
        Me.ribbonMenu_Notes.Text = "Notes"
        Me.ribbonMenu_Notes.Title = ""
        Me.ribbonMenu_Notes.UseVisualStyleBackColor = True
        '
        'ribbonMenu_Help
        '
        Me.ToolTipController1.SetAllowHtmlText(Me.ribbonMenu_Help, DevExpress.Utils.DefaultBoolean.[False])
        Me.ribbonMenu_Help.Arrow = RibbonStyle.RibbonMenuButton.e_arrow.center
        Me.ribbonMenu_Help.BackColor = System.Drawing.Color.Transparent
        Me.ribbonMenu_Help.ColorBase = System.Drawing.Color.FromArgb(CType(CType(135, Byte), Integer), CType(CType(172, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.ribbonMenu_Help.ColorBaseStroke = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(52, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.ribbonMenu_Help.ColorOn = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(78, Byte), Integer))
        Me.ribbonMenu_Help.ColorOnStroke = System.Drawing.Color.FromArgb(CType(CType(196, Byte), Integer), CType(CType(177, Byte), Integer), CType(CType(118, Byte), Integer))
        Me.ribbonMenu_Help.ColorPress = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ribbonMenu_Help.ColorPressStroke = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ribbonMenu_Help.ContextMenuStrip = Me.HelpMenu
        Me.ribbonMenu_Help.FadingSpeed = 20
        Me.ribbonMenu_Help.FlatAppearance.BorderSize = 0
        Me.ribbonMenu_Help.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ribbonMenu_Help.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ribbonMenu_Help.ForeColor = System.Drawing.Color.DarkBlue
        Me.ribbonMenu_Help.GroupPos = RibbonStyle.RibbonMenuButton.e_groupPos.none
        Me.ribbonMenu_Help.Image = My.Resources.Resources.help
        Me.ribbonMenu_Help.ImageLocation = RibbonStyle.RibbonMenuButton.e_imagelocation.top
        Me.ribbonMenu_Help.ImageOffset = 2
        Me.ribbonMenu_Help.IsPressed = False
        Me.ribbonMenu_Help.KeepPress = False
        Me.ribbonMenu_Help.Location = New System.Drawing.Point(273, 6)
        Me.ribbonMenu_Help.MaxImageSize = New System.Drawing.Point(0, 0)
        Me.ribbonMenu_Help.MenuPos = New System.Drawing.Point(0, 0)
        Me.ribbonMenu_Help.Name = "ribbonMenu_Help"
        Me.ribbonMenu_Help.Radius = 4
        Me.ribbonMenu_Help.ShowBase = RibbonStyle.RibbonMenuButton.e_showbase.rectangle
        Me.ribbonMenu_Help.Size = New System.Drawing.Size(82, 24)
        Me.ribbonMenu_Help.SplitButton = RibbonStyle.RibbonMenuButton.e_splitbutton.none
        Me.ribbonMenu_Help.SplitDistance = 14
        Me.ToolTipController1.SetSuperTip(Me.ribbonMenu_Help, Nothing)
        Me.ribbonMenu_Help.TabIndex = 168
        Me.ribbonMenu_Help.Tag = "9999"
        Me.ribbonMenu_Help.Text = "Help"
        Me.ribbonMenu_Help.Title = ""
        Me.ribbonMenu_Help.UseVisualStyleBackColor = True
        '
        'btnEndExam
        '
        Me.ToolTipController1.SetAllowHtmlText(Me.btnEndExam, DevExpress.Utils.DefaultBoolean.[False])
        Me.btnEndExam.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnEndExam.Arrow = RibbonStyle.RibbonMenuButton.e_arrow.none
        Me.btnEndExam.BackColor = System.Drawing.Color.Transparent
        Me.btnEndExam.ColorBase = System.Drawing.Color.FromArgb(CType(CType(135, Byte), Integer), CType(CType(172, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.btnEndExam.ColorBaseStroke = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(52, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.btnEndExam.ColorOn = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(78, Byte), Integer))
        Me.btnEndExam.ColorOnStroke = System.Drawing.Color.FromArgb(CType(CType(196, Byte), Integer), CType(CType(177, Byte), Integer), CType(CType(118, Byte), Integer))
        Me.btnEndExam.ColorPress = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnEndExam.ColorPressStroke = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnEndExam.FadingSpeed = 0
        Me.btnEndExam.FlatAppearance.BorderSize = 0
        Me.btnEndExam.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEndExam.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEndExam.ForeColor = System.Drawing.Color.DarkBlue
        Me.btnEndExam.GroupPos = RibbonStyle.RibbonMenuButton.e_groupPos.none
        Me.btnEndExam.Image = My.Resources.Resources.endexam
        Me.btnEndExam.ImageLocation = RibbonStyle.RibbonMenuButton.e_imagelocation.left
        Me.btnEndExam.ImageOffset = 5
        Me.btnEndExam.IsPressed = False
        Me.btnEndExam.KeepPress = False
        Me.btnEndExam.Location = New System.Drawing.Point(786, 597)
        Me.btnEndExam.Margin = New System.Windows.Forms.Padding(6)
        Me.btnEndExam.MaxImageSize = New System.Drawing.Point(38, 0)
        Me.btnEndExam.MenuPos = New System.Drawing.Point(0, 0)
        Me.btnEndExam.Name = "btnEndExam"
        Me.btnEndExam.Radius = 8
        Me.btnEndExam.ShowBase = RibbonStyle.RibbonMenuButton.e_showbase.rectangle
        Me.btnEndExam.Size = New System.Drawing.Size(105, 67)
        Me.btnEndExam.SplitButton = RibbonStyle.RibbonMenuButton.e_splitbutton.none
        Me.btnEndExam.SplitDistance = 0
        Me.ToolTipController1.SetSuperTip(Me.btnEndExam, Nothing)
        Me.btnEndExam.TabIndex = 172
        Me.btnEndExam.Tag = "9999"
        Me.btnEndExam.Text = "End Exam"
        Me.btnEndExam.Title = ""
        Me.btnEndExam.UseVisualStyleBackColor = True
        '
        'btnNext
        '
        Me.ToolTipController1.SetAllowHtmlText(Me.btnNext, DevExpress.Utils.DefaultBoolean.[False])
        Me.btnNext.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnNext.Arrow = RibbonStyle.RibbonMenuButton.e_arrow.none
        Me.btnNext.BackColor = System.Drawing.Color.Transparent
        Me.btnNext.ColorBase = System.Drawing.Color.FromArgb(CType(CType(135, Byte), Integer), CType(CType(172, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.btnNext.ColorBaseStroke = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(52, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.btnNext.ColorOn = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(78, Byte), Integer))
        Me.btnNext.ColorOnStroke = System.Drawing.Color.FromArgb(CType(CType(196, Byte), Integer), CType(CType(177, Byte), Integer), CType(CType(118, Byte), Integer))
        Me.btnNext.ColorPress = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnNext.ColorPressStroke = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnNext.FadingSpeed = 0
        Me.btnNext.FlatAppearance.BorderSize = 0
        Me.btnNext.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNext.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNext.ForeColor = System.Drawing.Color.DarkBlue
        Me.btnNext.GroupPos = RibbonStyle.RibbonMenuButton.e_groupPos.none
        Me.btnNext.Image = My.Resources.Resources.forward1
        Me.btnNext.ImageLocation = RibbonStyle.RibbonMenuButton.e_imagelocation.left
        Me.btnNext.ImageOffset = 5
        Me.btnNext.IsPressed = False
        Me.btnNext.KeepPress = False
        Me.btnNext.Location = New System.Drawing.Point(678, 597)
        Me.btnNext.Margin = New System.Windows.Forms.Padding(6)
        Me.btnNext.MaxImageSize = New System.Drawing.Point(38, 0)
        Me.btnNext.MenuPos = New System.Drawing.Point(0, 0)
        Me.btnNext.Name = "btnNext"
        Me.btnNext.Radius = 8
        Me.btnNext.ShowBase = RibbonStyle.RibbonMenuButton.e_showbase.rectangle
        Me.btnNext.Size = New System.Drawing.Size(105, 67)
        Me.btnNext.SplitButton = RibbonStyle.RibbonMenuButton.e_splitbutton.none
        Me.btnNext.SplitDistance = 0
        Me.ToolTipController1.SetSuperTip(Me.btnNext, Nothing)
        Me.btnNext.TabIndex = 170
        Me.btnNext.Tag = "9999"
        Me.btnNext.Text = "Next"
        Me.btnNext.Title = ""
        Me.btnNext.UseVisualStyleBackColor = True
        '
        'btnPrevious
        '
        Me.ToolTipController1.SetAllowHtmlText(Me.btnPrevious, DevExpress.Utils.DefaultBoolean.[False])
        Me.btnPrevious.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPrevious.Arrow = RibbonStyle.RibbonMenuButton.e_arrow.none
        Me.btnPrevious.BackColor = System.Drawing.Color.Transparent
        Me.btnPrevious.ColorBase = System.Drawing.Color.FromArgb(CType(CType(135, Byte), Integer), CType(CType(172, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.btnPrevious.ColorBaseStroke = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(52, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.btnPrevious.ColorOn = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(78, Byte), Integer))
        Me.btnPrevious.ColorOnStroke = System.Drawing.Color.FromArgb(CType(CType(196, Byte), Integer), CType(CType(177, Byte), Integer), CType(CType(118, Byte), Integer))
        Me.btnPrevious.ColorPress = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnPrevious.ColorPressStroke = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnPrevious.FadingSpeed = 0
        Me.btnPrevious.FlatAppearance.BorderSize = 0
        Me.btnPrevious.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPrevious.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPrevious.ForeColor = System.Drawing.Color.DarkBlue
        Me.btnPrevious.GroupPos = RibbonStyle.RibbonMenuButton.e_groupPos.none
        Me.btnPrevious.Image = My.Resources.Resources.previous1
        Me.btnPrevious.ImageLocation = RibbonStyle.RibbonMenuButton.e_imagelocation.left
        Me.btnPrevious.ImageOffset = 5
        Me.btnPrevious.IsPressed = False
        Me.btnPrevious.KeepPress = False
        Me.btnPrevious.Location = New System.Drawing.Point(570, 597)
        Me.btnPrevious.Margin = New System.Windows.Forms.Padding(6)
        Me.btnPrevious.MaxImageSize = New System.Drawing.Point(38, 0)
        Me.btnPrevious.MenuPos = New System.Drawing.Point(0, 0)
        Me.btnPrevious.Name = "btnPrevious"
        Me.btnPrevious.Radius = 8
        Me.btnPrevious.ShowBase = RibbonStyle.RibbonMenuButton.e_showbase.rectangle
        Me.btnPrevious.Size = New System.Drawing.Size(105, 67)
        Me.btnPrevious.SplitButton = RibbonStyle.RibbonMenuButton.e_splitbutton.none
        Me.btnPrevious.SplitDistance = 0
        Me.ToolTipController1.SetSuperTip(Me.btnPrevious, Nothing)
        Me.btnPrevious.TabIndex = 171
        Me.btnPrevious.Tag = "9999"
        Me.btnPrevious.Text = "Previous"
        Me.btnPrevious.Title = ""
        Me.btnPrevious.UseVisualStyleBackColor = True
        '
        'btnMark
        '
        Me.ToolTipController1.SetAllowHtmlText(Me.btnMark, DevExpress.Utils.DefaultBoolean.[False])
        Me.btnMark.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnMark.Arrow = RibbonStyle.RibbonMenuButton.e_arrow.none
        Me.btnMark.BackColor = System.Drawing.Color.Transparent
        Me.btnMark.ColorBase = System.Drawing.Color.FromArgb(CType(CType(135, Byte), Integer), CType(CType(172, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.btnMark.ColorBaseStroke = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(52, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.btnMark.ColorOn = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(78, Byte), Integer))
        Me.btnMark.ColorOnStroke = System.Drawing.Color.FromArgb(CType(CType(196, Byte), Integer), CType(CType(177, Byte), Integer), CType(CType(118, Byte), Integer))
        Me.btnMark.ColorPress = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnMark.ColorPressStroke = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnMark.FadingSpeed = 0
        Me.btnMark.FlatAppearance.BorderSize = 0
        Me.btnMark.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnMark.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMark.ForeColor = System.Drawing.Color.DarkBlue
        Me.btnMark.GroupPos = RibbonStyle.RibbonMenuButton.e_groupPos.none
        Me.btnMark.Image = CType(resources.GetObject("btnMark.Image"), System.Drawing.Image)
        Me.btnMark.ImageLocation = RibbonStyle.RibbonMenuButton.e_imagelocation.left
        Me.btnMark.ImageOffset = 5
        Me.btnMark.IsPressed = False
        Me.btnMark.KeepPress = False
        Me.btnMark.Location = New System.Drawing.Point(246, 597)
        Me.btnMark.Margin = New System.Windows.Forms.Padding(6)
        Me.btnMark.MaxImageSize = New System.Drawing.Point(38, 0)
        Me.btnMark.MenuPos = New System.Drawing.Point(0, 0)
        Me.btnMark.Name = "btnMark"
        Me.btnMark.Radius = 8
        Me.btnMark.ShowBase = RibbonStyle.RibbonMenuButton.e_showbase.rectangle
        Me.btnMark.Size = New System.Drawing.Size(105, 67)
        Me.btnMark.SplitButton = RibbonStyle.RibbonMenuButton.e_splitbutton.none
        Me.btnMark.SplitDistance = 0
        Me.ToolTipController1.SetSuperTip(Me.btnMark, Nothing)
        Me.btnMark.TabIndex = 169
        Me.btnMark.Tag = "9999"
        Me.btnMark.Text = "Mark Question"
        Me.btnMark.Title = ""
        Me.btnMark.UseVisualStyleBackColor = True
        '
        'picHasNote
        '
        Me.ToolTipController1.SetAllowHtmlText(Me.picHasNote, DevExpress.Utils.DefaultBoolean.[False])
        Me.picHasNote.BackColor = System.Drawing.Color.White
        Me.picHasNote.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.picHasNote.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picHasNote.Image = My.Resources.Resources.notepad
        Me.picHasNote.Location = New System.Drawing.Point(739, 514)
        Me.picHasNote.Name = "picHasNote"
        Me.picHasNote.Size = New System.Drawing.Size(71, 65)
        Me.picHasNote.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.ToolTipController1.SetSuperTip(Me.picHasNote, Nothing)
        Me.picHasNote.TabIndex = 186
        Me.picHasNote.TabStop = False
        '
        'frmQuizzer
        '
        Me.ToolTipController1.SetAllowHtmlText(Me, DevExpress.Utils.DefaultBoolean.[False])
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(894, 675)
        Me.Controls.Add(Me.btnShowAnswer)
        Me.Controls.Add(Me.btnExplaination)
        Me.Controls.Add(Me.btnEndExam)
        Me.Controls.Add(Me.btnNext)
        Me.Controls.Add(Me.btnPrevious)
        Me.Controls.Add(Me.btnMark)
        Me.Controls.Add(Me.picHasNote)
        Me.Controls.Add(Me.picMarked)
        Me.Controls.Add(Me.picNoClock)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.pnlFeedBack)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.btnSendFeedback)
        Me.Controls.Add(Me.ribbonMenu_Exam)
        Me.Controls.Add(Me.ribbonMenu_Question)
        Me.Controls.Add(Me.ribbonMenu_Notes)
        Me.Controls.Add(Me.ribbonMenu_Help)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.tabQuizzer)
        Me.Controls.Add(Me.AquaGauge1)
        Me.Controls.Add(Me.HtmluiReview)
        Me.Controls.Add(Me.lblCurrentCount)
        Me.Controls.Add(Me.lblTotal)
        Me.Controls.Add(Me.lblQID)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmQuizzer"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.ToolTipController1.SetSuperTip(Me, Nothing)
        Me.Tag = ""
        Me.Text = "t"
        CType(Me.HTMLUI_Questions, System.ComponentModel.ISupportInitialize).EndInit()
        Me.HTMLUI_Questions.ResumeLayout(False)
        Me.HTMLUI_Questions.PerformLayout()
        CType(Me.HtmluiReview, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabQuizzer.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.pnlNotes.ResumeLayout(False)
        Me.pnlNotes.PerformLayout()
        Me.tabScenario.ResumeLayout(False)
        CType(Me.htmluiScenario, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ExamMenu.ResumeLayout(False)
        Me.NotesMenu.ResumeLayout(False)
        Me.HelpMenu.ResumeLayout(False)
        Me.QuestionMenu.ResumeLayout(False)
        Me.pnlFeedBack.ResumeLayout(False)
        Me.pnlFeedBack.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.picNoClock, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picMarked, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picHasNote, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

#End Region


End Class
'EOF
