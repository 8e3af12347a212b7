' Sets up the main form and rebuilds its content from the exam and user databases. On load,
' InitControls sizes the form, places every panel holder at 154,53 and sets a first title, then
' the skin is applied and MainRebuild runs. MainRebuild first sets the feature flags (simulated
' exam, pretest, simulation exercises) from category rows and a file check. It then fills only the
' panel for APP_CURRENT_TEST_MODE and runs the shared builders in a fixed sequence, with grading
' for the mode coming last. Closing the form blanks the results view, stops the history chart
' timer and may end the application.
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraEditors
Imports System.IO
Imports Syncfusion.HTMLConverter


Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    Private WithEvents ribbonMenu_Exam As RibbonStyle.RibbonMenuButton
    Private WithEvents ribbonMenu_Question As RibbonStyle.RibbonMenuButton
    Private WithEvents ribbonMenu_Notes As RibbonStyle.RibbonMenuButton
    Private WithEvents ribbonMenu_Help As RibbonStyle.RibbonMenuButton

    Friend WithEvents FileMenuStrip As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents HistoryMenuStrip As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ViewMenuStrip As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents HelpMenuStrip As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ChangeExamsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CheckForUpdatesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HistoricalAnalysisToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ClearHistoryToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AllNotesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContactUsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents btnBeginAdaptive As RibbonStyle.RibbonMenuButton
    Private WithEvents btnBegin As RibbonStyle.RibbonMenuButton
    Friend WithEvents ChangeUserToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EditCurrentUserToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PretestAssessmentToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SimulatedExamResultsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents pnlHolder_SimulatedExam As System.Windows.Forms.Panel
    Friend WithEvents lstSimIndex As System.Windows.Forms.ListBox


  ''' <summary>
  ''' InitControls runs before the skin file is set and before MainRebuild, so the panel layout and
  ''' the combo box selections are already in place when content is loaded.
  ''' </summary>
  Private Sub frmMain_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
    Call InitControls()
    Me.SkinEngine1.SkinFile = APP_DATA_PATH & "\EngineFiles\Silver.ssk"

    rtbMission.ZoomFactor = 0.9
    Call MainRebuild()

  End Sub


  ''' <summary>
  ''' MainRebuild is Public and sets each flag to True or False on every call, so a True left from
  ''' an earlier exam is overwritten rather than kept.
  ''' </summary>
  Public Sub MainRebuild()

    ' A category whose description contains xxxSIM marks a simulated exam. A count of one or more
    ' sets the flag, and zero clears it.
    Dim result As Integer = QueryFunctionInt32("SELECT COUNT(*) FROM Qe_Category WHERE Qc_Cat_Desc LIKE '%xxxSIM%'", APP_CONNECTION_STRING, "Scalar")

    If result > 0 Then blnXXXHasSimExam = True Else blnXXXHasSimExam = False

    Dim result1 As Integer = QueryFunctionInt32("SELECT COUNT(*) FROM Qe_Category WHERE Qc_Cat_Desc LIKE '%xxxPRE%'", APP_CONNECTION_STRING, "Scalar")

    If result1 > 0 Then blnHasPretestAssessment = True Else blnHasPretestAssessment = False

    ' Exercises exist only if the set file is on disk. For example, APP_EXAM_NAME "X" gives
    ' APP_DATA_PATH\Data\X\Simulations\SimulationSet.xml.
    Dim fileEntries As String = APP_DATA_PATH & "\Data\" & APP_EXAM_NAME & "\Simulations\SimulationSet.xml"
    If System.IO.File.Exists(fileEntries) Then blnHasSimExercises = True Else blnHasSimExercises = False

        ' The comparison is done in upper case, so any casing of the three names matches. These
        ' exams always show the CCNA panel and the exercise button, whatever blnHasSimExercises
        ' says.
        If UCase(APP_EXAM_NAME) = "CCNA802" Or UCase(APP_EXAM_NAME) = "CCNA816" Or UCase(APP_EXAM_NAME) = "CCNA822" Then
            Me.rtbMission.LoadFile(APP_DATA_PATH & "\Data\" & APP_EXAM_NAME & "\Labs\RC1.rtf")
            Call BuildCCNA()
            Me.pnlCCNA.Visible = True
            Me.btnSimExercises.Visible = True
        Else
            If blnHasSimExercises Then
                Call SimExerBuilder()
            Else
                Me.btnSimExercises.Visible = False
                ' Without exercises the exercise button is hidden and the simulated exam button
                ' moves to the fixed position 17,327.
                Me.btnSimExam.Left = 17
                Me.btnSimExam.Top = 327
            End If
            Me.pnlCCNA.Visible = False
        End If

        ' The wait cursor stays until the reset near the end of this method.
        Me.Cursor = Cursors.WaitCursor

        ' Only the current mode's view gets the loading placeholder and its Set routine. Adaptive
        ' and Simulations modes load no placeholder.
        Select Case APP_CURRENT_TEST_MODE
            Case ExamModes.Home
                Me.htmlui_Home.LoadFromString("<html>Loading . . .</html>")
                Call SetHome()
            Case ExamModes.Pretest
                Me.htmlui_Pretest.LoadFromString("<html>Loading . . .</html>")
                Call SetPretest()
            Case ExamModes.Adaptive
                Call SetAdaptive()
            Case ExamModes.Simulations
                Call SetSimExer()
            Case ExamModes.Simulated
                Me.htmlui_SimulatedResults.LoadFromString("<html>Loading . . .</html>")
                Call SetSimExam()
        End Select

        Call PretestQuestionCount()

        '*** intCurrentPass determines the data from user Pretest table to use ***
        intCurrentPass = GetCurrentPass()

        Call Build_Adaptive_Priority()

        '***************************************************
        'Add to array the current number of questions of selected category
        Call GetTotalAdaptive()

        'Call the new method to build the TreeView from custom XML file.
        Call BuildCategoryTree(True)

        Call GetAdaptiveTestResults()

        Call GetTimeLimits()

        '***************************************************************
        Select Case APP_CURRENT_TEST_MODE
            Case ExamModes.Pretest
                ' Grading the pretest happens only when bGradePretest is already set on entry.
                If bGradePretest Then Call GradePretest()
            Case ExamModes.Simulated
                Me.tmrHistoryChartBuild.Stop()

                ' The simulated exam is graded for history only if the user has at least one row
                ' in User_Selection_Simulated.
                If QueryFunctionInt32("SELECT Count(QuestionID) FROM User_Selection_Simulated WHERE User_ID=" & intCurrentUserID, APP_DALTATIA_STRING, "Scalar") > 0 Then Call GradeSimulatedExamForHistory()

                ' When the CCNA panel is showing, the simulated results view is emptied.
                If Me.pnlCCNA.Visible = True Then Me.htmlui_SimulatedResults.LoadFromString("<html>")
        End Select


    ' These two calls run in every mode, after the mode-specific setup.
    Call InitSimPanel()
    Call DisplayPreTestResults()

    ' With no Simulated_Pass_History row for this user and product, a notice replaces the results
    ' view.
    If CheckSimHistory() Then LoadSimExamHTMLUI_Form() Else Me.htmlui_SimulatedResults.Text = "<html>No history found. Please take a Simulated Exam.</html>"
    If CheckPretestHistory() = False Then Me.htmlui_Pretest.LoadFromString("<html>No Pretest Assessment Found. You must first take a Pretest.</html>")

    Dim Reader As IDataReader
    Dim strSQL As String

    strSQL = "SELECT User_FirstName,User_LastName FROM User_RegData WHERE User_ID=" & intCurrentUserID
    Reader = GetReader(APP_DALTATIA_STRING, strSQL)

    ' This title differs from the one in InitControls by the space after strFormTitle. If the user
    ' has no registration row, the title stays as it was.
    If Reader.Read = True Then Me.Text = strFormTitle & " " & Reader("User_FirstName") & " " & Reader("User_LastName") & " - " & APP_EXAM_DESCRIPTION
    Reader.Close()

    PopulateUserLinks()

    ' cmbSimTitle is visible exactly when blnXXXHasSimExam is True.
    If blnXXXHasSimExam = False Then
      Me.cmbSimTitle.Visible = False
    Else
      Me.cmbSimTitle.Visible = True
    End If
    If CheckHistoricalAnalysis() Then Me.btnPrintHistAnal.Visible = True Else Me.btnPrintHistAnal.Visible = False
    Me.Cursor = Cursors.Arrow

        ' The advanced adaptive panel ends every rebuild disabled, matching its state after
        ' InitControls.
        Me.pnlAdvanceAdaptive.Enabled = False

  End Sub

  ''' <summary>
  ''' Each Check function counts rows for intCurrentUserID and APP_PRODUCT_ID in the user database.
  ''' Any count above zero gives True.
  ''' </summary>
  Function CheckPretestHistory() As Boolean
    If QueryFunctionInt32("SELECT Count(User_ID) FROM Pretest_History WHERE User_ID=" & intCurrentUserID & " AND ProductID='" & APP_PRODUCT_ID & "'", APP_DALTATIA_STRING, "Scalar") > 0 Then Return True Else Return False
  End Function

  Function CheckSimHistory() As Boolean
    If QueryFunctionInt32("SELECT Count(User_ID) FROM Simulated_Pass_History WHERE User_ID=" & intCurrentUserID & " AND ProductID='" & APP_PRODUCT_ID & "'", APP_DALTATIA_STRING, "Scalar") > 0 Then Return True Else Return False
  End Function

  Function CheckHistoricalAnalysis() As Boolean
    ' Only passes with Taken=1 count, so the print button appears only after at least one
    ' completed adaptive pass.
    If QueryFunctionInt32("SELECT Count(Taken) FROM Adaptive_Pass_History WHERE User_ID=" & intCurrentUserID & " AND ProductID='" & APP_PRODUCT_ID & "' AND Taken=1", APP_DALTATIA_STRING, "Scalar") > 0 Then Return True Else Return False
  End Function

  Sub GetTimeLimits()
    ' The simulated time limit stored for the product is shown in the label. The label text is
    ' then the source of bTimeAllottedMts, so the shown and the stored value are the same text.
    Me.lblSimExamTimeLimit.Text = QueryFunctionString("SELECT Qe_Simulated_Time FROM Qe_Exam WHERE Qe_ProductId='" & APP_PRODUCT_ID & "'", APP_CONNECTION_STRING, "Scalar")
    bTimeAllottedMts = Me.lblSimExamTimeLimit.Text
  End Sub

  Sub InitControls()

    ' The form size is fixed at 900 by 700. Only the home holder is resized, to 733 by 668, while
    ' the other holders are just positioned.
    Me.Width = 900
    Me.Height = 700

    pnlHolder_Home.Top = 53
    pnlHolder_Home.Left = 154

    pnlHolder_Home.Height = 668
    pnlHolder_Home.Width = 733

    ' Only Home mode shows a panel during initialisation.
    If APP_CURRENT_TEST_MODE = ExamModes.Home Then ShowPanel("Home")

    pnlHolder_Adaptive.Top = 53
    pnlHolder_Adaptive.Left = 154

    pnlHolder_Pretest.Top = 53
    pnlHolder_Pretest.Left = 154

    pnlHolder_SimulatedExercise.Top = 53
    pnlHolder_SimulatedExercise.Left = 154

    pnlHolder_SimulatedExam.Top = 53
    pnlHolder_SimulatedExam.Left = 154

        pnlCCNA.Top = 53
        pnlCCNA.Left = 154

        pnlAdvanceAdaptive.Enabled = False

    ' Both combo boxes start on their first entry.
    Me.cmbByPriority.SelectedIndex = 0
    Me.cmbSorting.SelectedIndex = 0

    Dim Reader As IDataReader
    Dim strSQL As String

    strSQL = "SELECT User_FirstName,User_LastName FROM User_RegData WHERE User_ID=" & intCurrentUserID
    Reader = GetReader(APP_DALTATIA_STRING, strSQL)

    ' This sets a first title, which MainRebuild replaces when it finds the same user row.
    If Reader.Read = True Then Me.Text = strFormTitle & Reader("User_FirstName") & " " & Reader("User_LastName") & " - " & APP_EXAM_DESCRIPTION
    Reader.Close()

  End Sub

  ''' <summary>
  ''' Adds one View menu item per link caption, in Ql_SerNo order, after All Notes. The links of an
  ''' earlier call are removed first.
  ''' </summary>
  Private Sub PopulateUserLinks()
    Dim dbItem As IDataReader
    Dim strSQL As String
    Dim b As Bitmap

    Dim assembly As System.Reflection.Assembly
    ' The icon is the embedded resource named after the entry assembly, e.g. an assembly named
    ' "App" gives "App.document.png". If the resource is absent the stream is Nothing, and
    ' constructing the Bitmap throws.
    assembly = System.Reflection.Assembly.GetEntryAssembly

    Dim assemblyName As String
    assemblyName = assembly.GetName.Name.ToString

    Dim myStream As System.IO.Stream
    myStream = assembly.GetManifestResourceStream(assemblyName & ".document.png")


    ' A single Bitmap instance serves as the image for every link item added below.
    b = New Bitmap(myStream)

    strSQL = "SELECT Ql_LinkCaption FROM Qe_UserLinks ORDER BY Ql_SerNo"
    dbItem = GetReader(APP_CONNECTION_STRING, strSQL)

    ' Clearing removes every item in the strip, not only the links, so All Notes must be added
    ' back first to stay at the top.
    Me.ViewMenuStrip.Items.Clear()
    Me.ViewMenuStrip.Items.Add(Me.AllNotesToolStripMenuItem)
    While dbItem.Read = True
      ' Each caption row becomes a plain item with no click handler attached here.
      Me.ViewMenuStrip.Items.Add(dbItem("Ql_LinkCaption"), b)
    End While

    dbItem.Close()

  End Sub

  '********************************  Finished Development Code  ********************************

#Region "Kill Chart History Build"

  Private Sub frmMain_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

    ' The results view is loaded with empty markup and refreshed before the timer is stopped.
    Me.htmlui_SimulatedResults.LoadFromString("<html><html>")
    Me.htmlui_SimulatedResults.Refresh()

    Me.tmrHistoryChartBuild.Stop()

    ' Only a close not made from a selection ends the whole application; a close that
    ' Application.Exit itself makes does not call it anew.
    If bClosedFromSelection = False AndAlso e.CloseReason <> CloseReason.ApplicationExitCall Then
            Me.tmrHistoryChartBuild.Stop()
            Application.Exit()
        End If
    End Sub

#End Region

End Class
