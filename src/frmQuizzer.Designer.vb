Partial Class frmQuizzer
    Inherits System.Windows.Forms.Form

    Public Sub New()
        bFeedBackOn = True
        bDragQuestion = True
        m_DragSource = Nothing
        bLoaded = False
        imgHeight = 0
        MasterintRows = 0
        sZero = 0
        bShowHideAnswer = False
        tempstrAns = ""
        blnfromResults = False
        RA = False
        RB = False
        RC = False
        RD = False
        RE = False
        RF = False
        RG = False
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents HTMLUI_Questions As Syncfusion.Windows.Forms.HTMLUI.HTMLUIControl
    Friend WithEvents lblQID As System.Windows.Forms.Label
    Friend WithEvents rtbQuestionB As System.Windows.Forms.RichTextBox
    Friend WithEvents rtbQuestionC As System.Windows.Forms.RichTextBox
    Friend WithEvents rtbQuestionD As System.Windows.Forms.RichTextBox
    Friend WithEvents rtbQuestionE As System.Windows.Forms.RichTextBox
    Friend WithEvents rtbQuestionF As System.Windows.Forms.RichTextBox
    Friend WithEvents rtbQuestionG As System.Windows.Forms.RichTextBox
    Friend WithEvents rtbQuestionA As System.Windows.Forms.RichTextBox
    Friend WithEvents tabQuizzer As System.Windows.Forms.TabControl
    Friend WithEvents label1 As System.Windows.Forms.Label
    Friend WithEvents tvwQuestion As System.Windows.Forms.TreeView
    Private WithEvents btnMark As RibbonStyle.RibbonMenuButton
    Private WithEvents btnEndExam As RibbonStyle.RibbonMenuButton
    Private WithEvents btnNext As RibbonStyle.RibbonMenuButton
    Private WithEvents btnPrevious As RibbonStyle.RibbonMenuButton
    Friend WithEvents SkinEngine1 As Sunisoft.IrisSkin.SkinEngine
    Friend WithEvents lblTotal As System.Windows.Forms.Label
    Friend WithEvents lblCurrentCount As System.Windows.Forms.Label
    Friend WithEvents tmrCountdown As System.Windows.Forms.Timer
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents pnlNotes As System.Windows.Forms.Panel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtNote As System.Windows.Forms.TextBox
    Friend WithEvents btnSaveNote As System.Windows.Forms.Button
    Friend WithEvents AquaGauge1 As AquaControls.AquaGauge
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents pnlFeedBack As System.Windows.Forms.Panel
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents btnFeedBackNext As System.Windows.Forms.Button
    Friend WithEvents btnFeedBackShowAnswer As System.Windows.Forms.Button
    Friend WithEvents btnFeedBackTryAgain As System.Windows.Forms.Button
    Friend WithEvents btnFeedBackClose As System.Windows.Forms.Button
    Friend WithEvents chkFeedBackPNL As System.Windows.Forms.CheckBox
    Friend WithEvents btnFeedBackExplanation As System.Windows.Forms.Button
    Private WithEvents btnExplaination As RibbonStyle.RibbonMenuButton
    Private WithEvents btnSendFeedback As RibbonStyle.RibbonMenuButton
    Friend WithEvents lblQIDStatus As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents lblCategory As System.Windows.Forms.Label
    Friend WithEvents ToolTipController1 As DevExpress.Utils.ToolTipController
    Friend WithEvents ContactUsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnNoteCancel As System.Windows.Forms.Button
    Private WithEvents btnShowAnswer As RibbonStyle.RibbonMenuButton
    Friend WithEvents FeatureTourToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RadioButtonA As System.Windows.Forms.RadioButton
    Friend WithEvents picNoClock As System.Windows.Forms.PictureBox
    Friend WithEvents picHasNote As System.Windows.Forms.PictureBox
End Class
