' Handles the main window's events: ribbon and menu clicks, report previews, links clicked in the
' embedded HTML views, and a timer-driven animation of the three-bar result chart. The handlers
' share module-level state such as intCurrentUserID, APP_PRODUCT_ID, APP_CURRENT_TEST_MODE and the
' adaptive totals, and they reach the database through QueryFunctionInt32 and QueryFunctionString,
' which take a connection string and a mode of "Scalar" or "NonQuery". The chart animation runs in
' a fixed order: tmrChartDelay ticks once, stops itself and starts tmrHistoryChartBuild, which
' grows each bar by one unit per tick until all three totals are reached. The navigation handlers
' open frmUsers or frmRouter, set bClosedFromSelection, and then close or hide this form.
Imports System.Security.Cryptography
Imports Syncfusion
Imports Syncfusion.HTMLUI.Windows
Imports DevExpress
Imports DevExpress.XtraReports
Imports System.Threading
Imports System.Drawing.Printing
Imports DevExpress.XtraCharts
Imports AltaVim.WinForms
Imports System.Xml.XPath
Imports System.Xml.Schema
Imports Sunisoft.IrisSkin

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region " Declarations "

    ''' <summary>
    ''' These controls are declared WithEvents so that the Handles clauses below can attach to their
    ''' events.
    ''' </summary>
    Private WithEvents btnSendFeedback As RibbonStyle.RibbonMenuButton
    Private WithEvents btnPrintHistAnal As RibbonStyle.RibbonMenuButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents pnlCCNA As System.Windows.Forms.Panel
    Friend WithEvents treeCCNA As AltaVim.WinForms.ExtendedTreeView
    Friend WithEvents rtbMission As System.Windows.Forms.RichTextBox
    Private WithEvents btnBeginCCNASimulation As RibbonStyle.RibbonMenuButton
    Friend WithEvents SkinEngine1 As Sunisoft.IrisSkin.SkinEngine
#End Region

#Region " Pretest "

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click

        'PREVIEW PRETEST
        If CheckPretestHistory() Then 'HAVE NOT COMPLETED PRETEST
            ' Only a True result from CheckPretestHistory opens the preview; on False the user
            ' gets the message instead. The pretest menu item runs the same check.
            PreviewPretest()
        Else
            MessageBox.Show("No Pretest Assessment Found. You must first take a Pretest.")
        End If
    End Sub

#End Region

#Region " Adaptive "

    Private Sub trkAdaptive_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles trkAdaptive.ValueChanged

        'DETERMINE HOW MANY SETS HAVE BEEN CHECKED
        lblAdaptiveCount.Text = trkAdaptive.Value

    End Sub

#End Region

#Region " Simulated "

    ''' <summary>
    ''' Sends the current HTML text of the simulated results view to the print builder; the
    ''' Simulated Exam Results menu item reaches this handler too.
    ''' </summary>
    Private Sub btnPrintSim_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrintSim.Click

        'PRINT SIMULATED EXAM RESULTS
        BuildSimChartPrintHTML(htmlui_SimulatedResults.Text)
    End Sub

#End Region

#Region " Advanced "

    Private Sub chkAdvance_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAdvance.CheckedChanged

        'SET ADVANCE ADAPTIVE LEARNING ON OR OFF
        If chkAdvance.Checked Then
            ' The ElseIf below covers every other state, so each change calls exactly one of the
            ' two switch routines.
            AdvanceAdaptiveOn()
        ElseIf chkAdvance.Checked = False Then
            AdvanceAdaptiveOff()
        End If
    End Sub

#End Region

#Region " Menu Items "

    '===========================================
    ' ALL NOTES
    '===========================================
    Private Sub AllNotesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AllNotesToolStripMenuItem.Click

        'SHOW ALL NOTES IN EXAM
        Dim strSQL As String
        ' Counts this user's notes for the current product only; notes stored under other products
        ' do not count.
        strSQL = "SELECT COUNT(User_ID) FROM User_Notes WHERE User_ID=" & intCurrentUserID & " AND Product_ID='" & APP_PRODUCT_ID & "'"
        ' A count of zero ends the handler before any report object is created.
        If QueryFunctionInt32(strSQL, APP_DALTATIA_STRING, "Scalar") = 0 Then
            MessageBox.Show("There are no notes for this exam.", "Notes:", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        ' The flag is set before the report is built, and ShowPreviewDialog shows the preview
        ' modally, so this handler waits until the preview is closed.
        bShowAllNotes = True
        Dim rptNotes As New xtraRptNOTES
        rptNotes.ShowPreviewDialog()
    End Sub

    '===========================================
    ' EXIT PROGRAM
    '===========================================
    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click

        'SET VARIABLES
        bReviewMode = False
        'SHUT OFF TIMERS
        tmrHistoryChartBuild.Stop()
        'EXIT APPLICATION
        Application.Exit()
    End Sub

    '===========================================
    ' CHANGE EXAMS
    '===========================================
    Private Sub ChangeExamsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChangeExamsToolStripMenuItem.Click

        'CLOSE APP AND OPEN USER SELECTION SCREEN TO SELECT CORRECT EXAM
        Dim frmSelectExam As New frmUsers

        ' This form is hidden first so that only the selection window shows while it is being set
        ' up. ExamSetUp runs after Show and after the panels are switched.
        Me.Hide()
        frmSelectExam.ChangeGraphics("users-off.png", "btnUser")
        frmSelectExam.ChangeGraphics("exams-on.png", "btnExam")
        frmSelectExam.Show()
        frmSelectExam.pnlUsers.Hide()
        frmSelectExam.pnlExam.Show()
        frmSelectExam.ExamSetUp()
        ' These flags and the mode go back to Home before Close, so they already hold their reset
        ' values while this form is closing.
        bClosedFromSelection = True
        blnHasSimExercises = False
        blnXXXHasSimExam = False
        APP_CURRENT_TEST_MODE = DaltaTia.ExamModes.Home
        GC.Collect()
        Me.Close()
    End Sub

    '===========================================
    ' EDIT CURRENT USER
    '===========================================
    Private Sub EditCurrentUserToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditCurrentUserToolStripMenuItem.Click

        'CLOSE AND OPEN USER PANEL TO EDIT CURRENT USER
        Dim frmSelectExam As New frmUsers

        ' Unlike Change Exams, this form is not hidden first; the users panel is shown and
        ' EditUser opens the current user for editing.
        frmSelectExam.ChangeGraphics("users-on.png", "btnUser")
        frmSelectExam.ChangeGraphics("exams-off.png", "btnExam")
        frmSelectExam.Show()
        frmSelectExam.pnlUsers.Show()
        frmSelectExam.pnlExam.Hide()
        frmSelectExam.EditUser()
        bClosedFromSelection = True
        GC.Collect()
        Me.Close()


    End Sub

    '===========================================
    ' SIMULATED EXAM REPORT
    '===========================================
    Private Sub SimulatedExamResultsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimulatedExamResultsToolStripMenuItem.Click

        'SHOW LAST SIMULATED EXAM
        btnPrintSim_Click(sender, e)
    End Sub

    '===========================================
    ' CHANGE USER
    '===========================================
    Private Sub ChangeUserToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChangeUserToolStripMenuItem.Click

        'CLOSE APP AND OPEN USER SELECTION SCREEN TO SELECT NEW USER
        Dim frmSelectExam As New frmUsers

        frmSelectExam.Show()
        frmSelectExam.pnlUsers.Show()
        frmSelectExam.pnlExam.Hide()

        ' Assigning Nothing to this integer sets it to 0, so no user is selected when the
        ' selection window takes over.
        intCurrentUserID = Nothing
        bClosedFromSelection = True
        GC.Collect()
        Me.Close()
    End Sub

    '===========================================
    ' EXIT PROGRAM
    '===========================================
    Private Sub MenuItem_Exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        'EXIT PROGRAM
        Application.Exit()
    End Sub

#End Region

#Region " RIBBON MENUS "

    ''' <summary>
    ''' In button coordinates, Point(0, Height) is the button's lower-left corner, so the menu opens
    ''' just below it. For example, a button 40 pixels high puts the menu's top at y = 40.
    ''' </summary>
    Private Sub ribbonMenu_Exam_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ribbonMenu_Exam.Click

        'DROP BUTTON MENU
        ribbonMenu_Exam.ContextMenuStrip.Show(ribbonMenu_Exam, New Point(0, ribbonMenu_Exam.Height))
    End Sub

    Private Sub ribbonMenu_Question_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ribbonMenu_Question.Click

        'DROP BUTTON MENU
        ribbonMenu_Question.ContextMenuStrip.Show(ribbonMenu_Question, New Point(0, ribbonMenu_Question.Height))
    End Sub

    Private Sub ribbonMenu_Notes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ribbonMenu_Notes.Click

        'DROP BUTTON MENU
        ribbonMenu_Notes.ContextMenuStrip.Show(ribbonMenu_Notes, New Point(0, ribbonMenu_Notes.Height))
    End Sub

    Private Sub ribbonMenu_Help_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ribbonMenu_Help.Click

        'DROP BUTTON MENU
        ribbonMenu_Help.ContextMenuStrip.Show(ribbonMenu_Help, New Point(0, ribbonMenu_Help.Height))
    End Sub

    Private Sub PretestAssessmentToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PretestAssessmentToolStripMenuItem.Click

        'PREVIEW PRETEST

        If CheckPretestHistory() Then 'HAVE NOT COMPLETED PRETEST
            PreviewPretest()
        Else
            MessageBox.Show("No Pretest Assessment Found. You must first take a Pretest.")
        End If
    End Sub

    '===========================================
    ' CLEAR ALL HISTORY
    '===========================================
    Private Sub ClearHistoryToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClearHistoryToolStripMenuItem1.Click

        ' Nothing is deleted unless the user answers Yes.
        If MessageBox.Show("Are you sure you want to delete All Prior History?", "Warning", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = DialogResult.Yes Then
            'DELETE PRETEST HISTORY AND RESET CHARTS AND HISTORICAL ANALYSIS BUTTON
            Dim sSQL As String

            ' The four history tables and Adaptive_Priority are filtered by user and product. The
            ' product column is ProductID in most of them and Product_ID in
            ' Simulated_Results_By_Chapter.
            sSQL = "DELETE * FROM Pretest_History WHERE User_ID=" & intCurrentUserID & " AND ProductID='" & APP_PRODUCT_ID & "'"
            QueryFunctionString(sSQL, APP_DALTATIA_STRING, "NonQuery")

            sSQL = "DELETE * FROM Adaptive_Pass_History WHERE User_ID=" & intCurrentUserID & " AND ProductID='" & APP_PRODUCT_ID & "'"
            QueryFunctionString(sSQL, APP_DALTATIA_STRING, "NonQuery")

            sSQL = "DELETE * FROM Simulated_Pass_History WHERE User_ID=" & intCurrentUserID & " AND ProductID='" & APP_PRODUCT_ID & "'"
            QueryFunctionString(sSQL, APP_DALTATIA_STRING, "NonQuery")

            sSQL = "DELETE * FROM Simulated_Results_By_Chapter WHERE User_ID=" & intCurrentUserID & " AND Product_ID='" & APP_PRODUCT_ID & "'"
            QueryFunctionString(sSQL, APP_DALTATIA_STRING, "NonQuery")

            sSQL = "DELETE * FROM Adaptive_Priority WHERE ProductID='" & APP_PRODUCT_ID & "' AND User_ID=" & intCurrentUserID
            QueryFunctionString(sSQL, APP_DALTATIA_STRING, "NonQuery")

            ' The three User_Selection tables are filtered by user only, so these rows are removed
            ' for every product this user has.
            sSQL = "DELETE * FROM User_Selection_Pretest WHERE User_ID=" & intCurrentUserID
            QueryFunctionString(sSQL, APP_DALTATIA_STRING, "NonQuery")

            sSQL = "DELETE * FROM User_Selection_Adaptive WHERE User_ID=" & intCurrentUserID
            QueryFunctionString(sSQL, APP_DALTATIA_STRING, "NonQuery")

            sSQL = "DELETE * FROM User_Selection_Simulated WHERE User_ID=" & intCurrentUserID
            QueryFunctionString(sSQL, APP_DALTATIA_STRING, "NonQuery")

            ' The rebuild runs after all deletes, so the main view is redrawn from the now-empty
            ' history before the message appears.
            MainRebuild()
            MessageBox.Show("History has been cleared")
            'RESET HISTORICAL ANALYSIS BUTTON TO INVISIBLE
            btnPrintHistAnal.Visible = False
        End If
    End Sub

    '===========================================
    ' HISTORICAL ANALYSIS
    '===========================================
    Private Sub HistoricalAnalysisToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HistoricalAnalysisToolStripMenuItem1.Click

        'HISTORICAL ANALYSIS EXISTS?
        If CheckHistoricalAnalysis() = False Then
            ' Without history the report is never created.
            MessageBox.Show("There is no history available for this exam.")
            Exit Sub
        End If

        ' The mode is set to Adaptive before the report is constructed. DoEvents lets pending
        ' window messages, such as the closing menu repainting, finish first.
        APP_CURRENT_TEST_MODE = DaltaTia.ExamModes.Adaptive
        Application.DoEvents()
        Dim xtraHIST As XtraHistAnalysis
        xtraHIST = New XtraHistAnalysis

        If IsNothing(xtraHIST) = False Then
            xtraHIST.ShowPreview()
        End If
    End Sub

#End Region

#Region " Charts "

    Public Sub ResetChart()

        'RESET CHART SERIES TO 0% AND CLEAR HISTORY CHARTS
        ChartControl1.Series(0).Points.Clear()
        ' Each bar gets a single point named "Pass " plus the current pass number, for example
        ' "Pass 3". The correct and wrong bars start at 0 with no label text.
        ChartControl1.Series(0).Points.Add(New SeriesPoint("Pass " & CStr(intCurrentPass), New Double() {0}))
        ChartControl1.Series(0).Label.Text = ""

        ChartControl1.Series(1).Points.Clear()
        ChartControl1.Series(1).Points.Add(New SeriesPoint("Pass " & CStr(intCurrentPass), New Double() {0}))
        ChartControl1.Series(1).Label.Text = ""

        ChartControl1.Series(2).Points.Clear()
        ' The third bar starts full at 100 and is labelled "100%".
        ChartControl1.Series(2).Points.Add(New SeriesPoint("Pass " & CStr(intCurrentPass), New Double() {100}))
        ChartControl1.Series(2).Label.Text = "100%"

    End Sub

    Private Sub tmrHistoryChartBuild_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrHistoryChartBuild.Tick

        'CHECK IF HISTORY CHARTS HAVE BUILD AS FAR AS COUNTER, THEN STOP TIMER
        If intChartCounter > intCorrectAdaptiveQuestions And intChartCounter > intWrongAdaptiveQuestions And intChartCounter > intNotAnsweredAdaptiveQuestions Then
            tmrHistoryChartBuild.Stop()
            ' Assigning Nothing zeroes the counter and the totals, so the next animation starts
            ' again at 1 and needs fresh totals.
            intChartCounter = Nothing
            ChartControl1.Refresh()

            'RESET VARIABLES TO ZERO
            intCorrectAdaptiveQuestions = Nothing
            intWrongAdaptiveQuestions = Nothing
            intNotAnsweredAdaptiveQuestions = Nothing
            Exit Sub
        End If

        'REBUILD CHARTS TO TEST HISTORY
        intChartCounter = intChartCounter + 1

        'DISPLAY LABELS ONLY FOR VALUES OF 5 OR MORE
        If intCorrectAdaptiveQuestions < 5 Then
            ChartControl1.Series(0).Label.Visible = False
        Else
            ChartControl1.Series(0).Label.Visible = True
        End If

        If intWrongAdaptiveQuestions < 5 Then
            ChartControl1.Series(1).Label.Visible = False
        Else
            ChartControl1.Series(1).Label.Visible = True
        End If

        If intNotAnsweredAdaptiveQuestions < 5 Then
            ChartControl1.Series(2).Label.Visible = False
        Else
            ChartControl1.Series(2).Label.Visible = True
        End If

        'DISPLAY CHARTS
        If intChartCounter <= intCorrectAdaptiveQuestions Then
            ChartControl1.Series(0).Points.Clear()
            ChartControl1.Series(0).Points.Add(New SeriesPoint("Pass " & CStr(intCurrentPass), New Double() {intChartCounter}))
            ChartControl1.Series(0).Label.Text = CStr(intCorrectAdaptiveQuestions) & "%"
        End If
        If intChartCounter <= intWrongAdaptiveQuestions Then
            ChartControl1.Series(1).Points.Clear()
            ChartControl1.Series(1).Points.Add(New SeriesPoint("Pass " & CStr(intCurrentPass), New Double() {intChartCounter}))
            ChartControl1.Series(1).Label.Text = CStr(intWrongAdaptiveQuestions) & "%"
        End If
        If intChartCounter <= intNotAnsweredAdaptiveQuestions Then
            ChartControl1.Series(2).Points.Clear()
            ChartControl1.Series(2).Points.Add(New SeriesPoint("Pass " & CStr(intCurrentPass), New Double() {intChartCounter}))
            ' This label is worked out from the other two totals, not from
            ' intNotAnsweredAdaptiveQuestions. For example, 60 correct and 30 wrong give "10%".
            ChartControl1.Series(2).Label.Text = CStr(100 - (intCorrectAdaptiveQuestions + intWrongAdaptiveQuestions)) & "%"
        End If

    End Sub

    Public Sub ChartTest()

        ' Draws fixed bar heights of 95, 4 and 1, while the labels show whatever the three totals
        ' currently hold.
        ChartControl1.Series(0).Points.Clear()
        ChartControl1.Series(0).Points.Add(New SeriesPoint("Pass " & CStr(intCurrentPass), New Double() {95}))
        ChartControl1.Series(0).Label.Text = CStr(intCorrectAdaptiveQuestions) & "%"

        ChartControl1.Series(1).Points.Clear()
        ChartControl1.Series(1).Points.Add(New SeriesPoint("Pass " & CStr(intCurrentPass), New Double() {4}))
        ChartControl1.Series(1).Label.Text = CStr(intWrongAdaptiveQuestions) & "%"

        ChartControl1.Series(2).Points.Clear()
        ChartControl1.Series(2).Points.Add(New SeriesPoint("Pass " & CStr(intCurrentPass), New Double() {1}))
        ChartControl1.Series(2).Label.Text = CStr(intNotAnsweredAdaptiveQuestions) & "%"
    End Sub

#End Region

#Region " HTML "

    Private Sub htmlui_Pretest_LinkClicked(ByVal sender As Object, ByVal e As Syncfusion.Windows.Forms.HTMLUI.LinkForwardEventArgs) Handles htmlui_Pretest.LinkClicked

        'NOT GOING TO USE THIS

        e.Cancel = True
        Try

            If e.Path.IndexOf("http://") > -1 Then
                Process.Start(e.Path)
                Exit Sub
            End If

            ' Other paths are resolved under the data folder's Data subfolder for the current
            ' exam. The control stays disabled while the file launches and for the 1.5-second
            ' pause after it.
            htmlui_Pretest.Enabled = False

            Process.Start(APP_DATA_PATH & "\Data\" & APP_EXAM_NAME & "\" & e.Path)
            Thread.Sleep(1500)
            Application.DoEvents()
            htmlui_Pretest.Enabled = True
        Catch ex As Exception
            ' This single catch also covers a failed web-link launch, which shows the same
            ' message.
            MessageBox.Show("This link requires Adobe Reader.")
        End Try
    End Sub

    Private Sub htmlui_Home_LinkClicked(ByVal sender As Object, ByVal e As Syncfusion.Windows.Forms.HTMLUI.LinkForwardEventArgs) Handles htmlui_Home.LinkClicked

        'THIS IS WHERE WE INTERCEPT LINKS PASSED FROM THE HOME PAGE

        e.Cancel = True

        'DETERMINE WHICH EXERCISE TO SETUP UP
        Select Case e.Path
            ' The matching button handler runs first, then the Set routine. GoSimExer only calls
            ' SetSimExer, and unknown paths do nothing because navigation has already been
            ' cancelled.
            Case "GoPretest"
                btnPretest_Click(sender, e)
                SetPretest()
            Case "GoADrill"
                btnAdaptive_Click(sender, e)
                SetAdaptive()
            Case "GoSimExer"
                SetSimExer()
            Case "GoSimExam"
                btnSimExam_Click(sender, e)
                SetSimExam()

        End Select
    End Sub

    Private Sub htmlui_Pretest_LoadFinished(ByVal sender As Object, ByVal e As System.EventArgs) Handles htmlui_Pretest.LoadFinished

        ' The print document is replaced each time the pretest page finishes loading, so printing
        ' always uses the last loaded content.
        PD = New Syncfusion.Windows.Forms.HTMLUI.HTMLUIPrintDocument(htmlui_Pretest.Document)

    End Sub

#End Region

#Region " Benchmark "
    Private Sub tmrChartDelay_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrChartDelay.Tick

        'STOP DELAY TIMER AND START HISTORY CHART
        tmrChartDelay.Stop()
        ' The delay timer runs only once: it stops itself before starting the chart animation.
        tmrHistoryChartBuild.Start()
    End Sub

#End Region

#Region " SEND FEEDBACK "

    ''' <summary>
    ''' One handler serves both the Send Feedback button and the Contact Us menu item. The feedback
    ''' form is shown without blocking this window.
    ''' </summary>
    Private Sub btnSendFeedback_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSendFeedback.Click, ContactUsToolStripMenuItem.Click

        'LOAD FORM FOR FEEDBACK EMAIL
        Dim frmSendFeed As New frmSendFeedback
        frmSendFeed.Show()
    End Sub

#End Region

#Region " HELP MENU "

    Private Sub HelpToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpToolStripMenuItem.Click

        'OPEN HELP FILE
        Try
            ' The help file is opened through the shell from the EngineFiles folder, and any
            ' failure shows one message.
            Process.Start(APP_DATA_PATH & "\EngineFiles\MelleVioDaltaTia.chm")
        Catch
            MessageBox.Show("The help file could not be opened.")
        End Try
    End Sub

    ''' <summary>
    ''' Builds the About text from the form title, the application version, and the exam's
    ''' description and version.
    ''' </summary>
    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click

        'SHOW PROGRAM AND EXAM VERSIONS
        MessageBox.Show(strFormTitle & vbCrLf & "Version " & dAppVersion & vbCrLf & vbCrLf & APP_EXAM_DESCRIPTION & vbCrLf & "Exam version " & APP_PRODUCT_VERSION, "About", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

#End Region

    Private Sub cmbSimTitle_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbSimTitle.SelectedIndexChanged

        ' SelectedIndex counts from zero and intCurrentSim counts from one, so the first title
        ' gives 1. A cleared selection (-1) gives 0.
        intCurrentSim = cmbSimTitle.SelectedIndex + 1

    End Sub

    Private Sub ViewMenuStrip_ItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles ViewMenuStrip.ItemClicked

        'DON'T SEND NOTES
        If e.ClickedItem.Text.IndexOf("Note") > -1 Then Exit Sub

        ' Single quotes in the caption are doubled so the caption stays one SQL string literal.
        ' The lookup uses APP_CONNECTION_STRING, not the connection used by the history and notes
        ' queries.
        Dim sFilePath As String = QueryFunctionString("SELECT Ql_LinkPath FROM Qe_UserLinks WHERE Ql_LinkCaption = '" & e.ClickedItem.Text.Replace("'", "''") & "'", APP_CONNECTION_STRING, "Scalar")

        'OPEN LINK
        If sFilePath.IndexOf("http://") = -1 Then
            Try
                ' A stored local path is relative to the data folder, and its forward slashes
                ' become backslashes, so "/Docs/a.pdf" opens under the data folder as
                ' "\Docs\a.pdf".
                sFilePath = APP_DATA_PATH & sFilePath
                sFilePath = sFilePath.Replace("/", "\")
                Process.Start(sFilePath)
            Catch
                MessageBox.Show("This link requires Adobe Reader.")
            End Try
        Else
            Try
                ' For web links, the first character of the stored value is dropped and the rest
                ' is passed to the shell.
                Process.Start(sFilePath.Substring(1))
                Application.DoEvents()
            Catch
                MessageBox.Show("This link could not be opened.")
            End Try
        End If

    End Sub

    Private Sub btnPrintHistAnal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrintHistAnal.Click

        Try

            ' The button is disabled while the report is built and its preview opens, then enabled
            ' again.
            btnPrintHistAnal.Enabled = False

            APP_CURRENT_TEST_MODE = DaltaTia.ExamModes.Adaptive
            Dim xtraHIST As XtraHistAnalysis
            xtraHIST = New XtraHistAnalysis

            If IsNothing(xtraHIST) = False Then
                xtraHIST.ShowPreview()
            End If

            btnPrintHistAnal.Enabled = True

        Catch
            'DO NOTHING
        End Try

    End Sub

    Private Sub CheckForUpdatesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckForUpdatesToolStripMenuItem.Click

        ' When connected, this only reports the running version with a no-updates message; nothing
        ' is downloaded.
        If frmUsers.IsConnectionAvailable = True Then
            MessageBox.Show("You are running version " & dAppVersion & " no updates are available at this time.")
        Else
            MessageBox.Show("There was a problem connecting to the internet. Please check your connection or temporarily disable any firewall or anti-virus software.", "No Internet Connection Available", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

    End Sub

    Private Sub btnBeginCCNASimulation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBeginCCNASimulation.Click

        Dim frm As New frmRouter
        ' intCCNASet is 0 when no lab has been chosen, and that case defaults to lab 1. The number
        ' is passed to the router form as text.
        If intCCNASet = Nothing Then intCCNASet = 1
        frm.txtLab.Text = intCCNASet
        frm.Show()
        ' This form is closed here, whereas choosing a lab from the tree only hides it.
        Me.Close()
    End Sub

    Private Sub treeCCNA_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles treeCCNA.DoubleClick
        Dim frm As New frmRouter

        'SET SELECTED NODE
        Dim objNode As ExtendedTreeNode = treeCCNA.SelectedNode
        ' Root nodes are ignored; only child nodes carry a lab number.
        If objNode.Level = 0 Then Exit Sub
        'LOAD PREFERENCES AND HANDLE IF NOT THERE
        intCCNASet = CShort(objNode.Text.Substring(0, 2).Trim())

        ' The lab number comes from the first two characters of the node text, trimmed, so "7
        ' Routing" gives 7 and "12 VLANs" gives 12.
        frm.txtLab.Text = intCCNASet
        frm.Show()
        Me.Hide()
    End Sub
End Class
