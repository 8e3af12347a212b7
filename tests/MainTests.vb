Imports System.Reflection
Imports System.Drawing
Imports DevExpress.XtraReports.UI

''' <summary>
''' The exam dashboard (frmMain) on the sample exam, opened as frmUsers opens it: home panel,
''' adaptive drill, pretest, simulated exam and clearing the history. The quiz window's side is
''' played by writing the answers that frmQuizzer would write, then opening a new frmMain as the
''' quiz's end does.
''' </summary>
Public Class MainTests
    Implements IDisposable

    ''' <summary>
    ''' The dashboard under test. OpenMain replaces it, and Handler and Field act on whichever form
    ''' it holds, so a test always works on the form OpenMain showed last.
    ''' </summary>
    Private main As frmMain

    ''' <summary>
    ''' Sets the globals as frmUsers does when it opens SAMPLE101 for user 1 and shows frmMain in
    ''' the given mode.
    ''' </summary>
    Private Function OpenMain(ByVal mode As DaltaTia.ExamModes, Optional ByVal opened As Boolean = False) As frmMain
        ' With opened True, the exam and bGradePretest stay as the earlier call or the test left
        ' them. A test plays the quiz's end this way: it writes answers or sets the flag, then
        ' reopens. Passing False would call OpenExam again and reset bGradePretest before the new
        ' form reads it.
        If Not opened Then
            OpenExam()
            DaltaTia.bGradePretest = False
        End If
        ' These globals are set before New frmMain, so they are already in place when the new form
        ' is built and shown.
        DaltaTia.bClosedFromSelection = True
        DaltaTia.APP_CURRENT_TEST_MODE = mode
        ' The class keeps only one reference, so the old dashboard is closed before it is dropped.
        ' Any dashboard the program opened by itself is left for Dispose to close.
        If main IsNot Nothing Then main.Close()
        main = New frmMain
        main.Show()
        ' Pumps the messages that Show queued, so panels, labels and HTML text have been laid out
        ' before the test reads them.
        Application.DoEvents()
        Return main
    End Function

    ''' <summary>Runs one of frmMain's private event handlers, as a click on its control would.</summary>
    Private Sub Handler(ByVal name As String, Optional ByVal e As EventArgs = Nothing)
        ' The handlers are private, so they are reached through reflection, with the form as
        ' sender and EventArgs.Empty when no e is given. A misspelt name makes GetMethod return
        ' Nothing and the call fail with a NullReferenceException. An exception inside the handler
        ' arrives wrapped in a TargetInvocationException.
        GetType(frmMain).GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(main, New Object() {main, If(e, EventArgs.Empty)})
    End Sub

    ''' <summary>
    ''' Reads a member of the dashboard by name, cast to T. The tests use it for bNoData,
    ''' chartHistByChapter and btnPrintHistAnal. It looks for a field first and falls back to a
    ''' property of the same name.
    ''' </summary>
    Private Function Field(Of T)(ByVal name As String) As T
        Dim flags As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Instance Or BindingFlags.Public
        Dim f As FieldInfo = GetType(frmMain).GetField(name, flags)
        ' A WithEvents control is a property over a hidden field.
        If f Is Nothing Then Return CType(GetType(frmMain).GetProperty(name, flags).GetValue(main), T)
        ' CType throws InvalidCastException if the member's value is not a T.
        Return CType(f.GetValue(main), T)
    End Function

    ''' <summary>
    ''' xUnit makes one instance of this class per test and disposes it afterwards, so this clean-up
    ''' runs after every test, whether it passed or failed.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        ' A quiz that closes opens a new dashboard, so the quizzes close first.
        Dialogs.Answer(
            Sub()
                ' ToList copies the matching forms first, because closing a form changes
                ' Application.OpenForms and would break an enumeration of the live collection.
                For Each f As Form In Application.OpenForms.OfType(Of frmQuizzer).ToList()
                    f.Close()
                Next
                ' A second snapshot, taken after the quizzes have closed, so it also catches the
                ' dashboards their closing opened.
                For Each f As Form In New List(Of Form)(Application.OpenForms.Cast(Of Form))
                    If TypeOf f Is frmMain OrElse TypeOf f Is frmLoading OrElse TypeOf f Is frmPassed Then f.Close()
                Next
            End Sub)
        ' Leaves the shared mode global at Home, whatever mode the test ended in.
        DaltaTia.APP_CURRENT_TEST_MODE = DaltaTia.ExamModes.Home
    End Sub

    <Fact>
    Public Sub Home_ShowsTheHomePageAndItsLinksSwitchPanels()
        OpenMain(DaltaTia.ExamModes.Home)
        Assert.True(main.pnlHolder_Home.Visible)
        ' The home page's links are plain hrefs in its HTML, and FollowLink below uses those same
        ' names to switch panels.
        Assert.Contains("href=""GoADrill""", main.htmlui_Home.Text)
        Assert.Contains("ef-bullet-1.gif", main.htmlui_Home.Text)
        Assert.Contains("Ann Lee - Sample Networking Essentials", main.Text)

        ' Each link shows its own panel and hides the others, home included.
        main.htmlui_Home.FollowLink("GoADrill")
        Assert.True(main.pnlHolder_Adaptive.Visible)
        Assert.False(main.pnlHolder_Home.Visible)
        main.htmlui_Home.FollowLink("GoPretest")
        Assert.True(main.pnlHolder_Pretest.Visible)
        main.htmlui_Home.FollowLink("GoSimExam")
        Assert.True(main.pnlHolder_SimulatedExam.Visible)
        ' The Home button brings back the home panel and hides whichever panel was showing.
        Handler("btnHome_Click")
        Assert.True(main.pnlHolder_Home.Visible)
        Assert.False(main.pnlHolder_SimulatedExam.Visible)
    End Sub

    <Fact>
    Public Sub Pretest_BeginAnswerAndReturn_GradesAndShowsTheReport()
        OpenMain(DaltaTia.ExamModes.Pretest)
        Assert.True(main.pnlHolder_Pretest.Visible)
        ' A fresh user has no pretest history, so the panel shows its empty message.
        Assert.Contains("No Pretest Assessment Found", main.htmlui_Pretest.Text)
        ' Begin runs inside Dialogs.Answer so that any dialog it shows gets answered instead of
        ' blocking the test.
        Dialogs.Answer(Sub() Handler("btnBegin_Click"))
        ' Rows joins each row's columns with "|". The pretest picks questions 9, 10 and 11, all
        ' from category 3.
        Assert.Equal(New List(Of String) From {"9|3", "10|3", "11|3"}, Rows("SELECT QuestionID, CatCode FROM User_Selection_Pretest WHERE User_ID=1 ORDER BY QuestionID"))
        Assert.Equal(3, DaltaTia.intQuestTotal)
        ' The dashboard is hidden while the quiz would be running.
        Assert.False(main.Visible)

        ' The quiz (frmQuizzer's UpdateGradePretest) marks one right, one wrong, one unanswered.
        Sql("UPDATE User_Selection_Pretest SET SelectedAnswers = '2', AnswerCode = 'C'  WHERE QuestionID = 9")
        Sql("UPDATE User_Selection_Pretest SET SelectedAnswers = '1', AnswerCode = 'W'  WHERE QuestionID = 10")
        Sql("UPDATE User_Selection_Pretest SET SelectedAnswers = '', AnswerCode = 'N'  WHERE QuestionID = 11")
        DaltaTia.bGradePretest = True
        ' opened True keeps bGradePretest True, so the new dashboard finds answers waiting to be
        ' graded.
        OpenMain(DaltaTia.ExamModes.Pretest, True)

        ' One right out of three is 33.3, stored as 33 for both the category score and the total.
        Assert.Equal(New List(Of String) From {"1|33|33"}, Rows("SELECT CatCode, CatScore, TotalScore FROM Pretest_History WHERE User_ID=1 AND ProductID='S9-101'"))
        ' The flag is back to False once the grading has run.
        Assert.False(DaltaTia.bGradePretest)
        Assert.Contains("Overall: <!-- ALL -->33%", main.htmlui_Pretest.Text)
        Assert.Contains("Pretest Assessment: <!-- 1 -->33%", main.htmlui_Pretest.Text)

        ' Print opens a print preview, and the list Answer returns holds that form's name.
        Dim shown As List(Of String) = Dialogs.Answer(Sub() Handler("btnPrint_Click"))
        Assert.Equal(New List(Of String) From {"PrintPreviewDialog"}, shown)
    End Sub

    <Fact>
    Public Sub Adaptive_TreeAndSlider_BuildTheDrillSelection()
        OpenMain(DaltaTia.ExamModes.Adaptive)
        Assert.True(main.pnlHolder_Adaptive.Visible)
        ' Every ordinary question enters the drill at priority 1; the three passes are laid out.
        Assert.Equal("8", Sql("SELECT COUNT(*) FROM Adaptive_Priority WHERE User_ID=1 AND ProductID='S9-101' AND Priority=1"))
        Assert.Equal(New List(Of String) From {"1|0", "2|0", "3|0"}, Rows("SELECT CurrentPass, HasPassed FROM Adaptive_Pass_History WHERE User_ID=1 ORDER BY CurrentPass"))
        Dim root = main.exTree_Adaptive.Nodes(0)
        ' The root holds one node per category, tagged "1" and "2". Chapter nodes under them are
        ' tagged category-chapter, as "1-2".
        Assert.Equal(New List(Of String) From {"1", "2"}, Enumerable.Range(0, root.Nodes.Count).Select(Function(i) CStr(root.Nodes(i).Tag)).ToList())
        Assert.Equal("1-2", CStr(root.Nodes(0).Nodes(1).Tag))
        Assert.Equal("8", main.lblAdaptiveCount.Text)

        ' Leaving out the second category counts the first one's five questions.
        root.Nodes(1).Checked = False
        root.Nodes(1).Nodes(0).Checked = False
        root.Nodes(1).Nodes(1).Checked = False
        Handler("exTree_Adaptive_Click")
        Assert.Equal("5", main.lblAdaptiveCount.Text)
        ' The slider caps the count: 3 out of the 5 available.
        main.trkAdaptive.Value = 3
        Assert.Equal("3", main.lblAdaptiveCount.Text)
        ' Beginning writes the selection in SeqID order, three questions from category 1, and then
        ' disposes the dashboard.
        Dialogs.Answer(Sub() Handler("btnBeginAdaptive_Click"))
        Assert.Equal(New List(Of String) From {"1|1", "2|1", "3|1"}, Rows("SELECT SeqID, CatCode FROM User_Selection_Adaptive WHERE User_ID=1 ORDER BY SeqID"))
        Assert.Equal(3, DaltaTia.intQuestTotal)
        Assert.Equal(DaltaTia.ExamModes.Adaptive, DaltaTia.APP_CURRENT_TEST_MODE)
        Assert.True(main.IsDisposed)
    End Sub

    <Fact>
    Public Sub Adaptive_UncheckedChapter_StaysOutOfTheDrill()
        OpenMain(DaltaTia.ExamModes.Adaptive)
        ' Dropping chapter 1-1 removes questions 1 to 3, so five remain.
        main.exTree_Adaptive.Nodes(0).Nodes(0).Nodes(0).Checked = False   ' The OSI Model: 1, 2 and 3
        ' Another exam's question under the same chapter code stays out of this exam's drill.
        Sql("INSERT INTO Adaptive_Priority (User_ID,ProductID,QuestionID,CatCode,ChapterCode,Priority,SortingFix) VALUES(1,'S9-802',101,5,2,1,'1-101')")
        Handler("exTree_Adaptive_Click")
        Assert.Equal("5", main.lblAdaptiveCount.Text)
        Dialogs.Answer(Sub() Handler("btnBeginAdaptive_Click"))
        ' The query has no User_ID filter, so the table as a whole holds exactly questions 4 to 8,
        ' with none from S9-802.
        Assert.Equal("4,5,6,7,8", String.Join(",", Rows("SELECT QuestionID FROM User_Selection_Adaptive ORDER BY QuestionID")))
    End Sub

    <Fact>
    Public Sub Adaptive_AdvancedFilters_PickMissedQuestionsOrMatchingWords()
        OpenMain(DaltaTia.ExamModes.Adaptive)
        ' Questions 1 and 8 are moved to priority 2, with SortingFix kept in the form
        ' priority-questionID.
        Sql("UPDATE Adaptive_Priority SET SortingFix = '2-1', Priority = 2 WHERE QuestionID = 1 AND User_ID=1")
        Sql("UPDATE Adaptive_Priority SET SortingFix = '2-8', Priority = 2 WHERE QuestionID = 8 AND User_ID=1")
        ' Advanced mode enables the filter panel and turns off the slider.
        main.chkAdvance.Checked = True
        Assert.True(main.pnlAdvanceAdaptive.Enabled)
        Assert.False(main.trkAdaptive.Enabled)
        main.cmbByPriority.SelectedIndex = 1  ' Missed in the current pass
        Dialogs.Answer(Sub() Handler("btnBeginAdaptive_Click"))
        ' Only the two priority-2 questions are picked: question 1 from category 1 and question 8
        ' from category 2.
        Assert.Equal(New List(Of String) From {"1|1", "8|2"}, Rows("SELECT QuestionID, CatCode FROM User_Selection_Adaptive WHERE User_ID=1 ORDER BY QuestionID"))

        ' opened True keeps the priorities changed above. The word filter then picks questions 1
        ' and 3.
        OpenMain(DaltaTia.ExamModes.Adaptive, True)
        main.chkAdvance.Checked = True
        main.txtAdvanceWordSrc.Text = "OSI"
        Dialogs.Answer(Sub() Handler("btnBeginAdaptive_Click"))
        Assert.Equal(New List(Of String) From {"1", "3"}, Rows("SELECT QuestionID FROM User_Selection_Adaptive WHERE User_ID=1 ORDER BY QuestionID"))
    End Sub

    <Fact>
    Public Sub Adaptive_NothingMatches_SaysSoAndStaysOnTheSelection()
        OpenMain(DaltaTia.ExamModes.Adaptive)
        main.chkAdvance.Checked = True
        main.cmbByPriority.SelectedIndex = 3  ' Answered correctly in the current pass: none yet
        ' With no match, the only dialog is the "Sorry" message, and no selection is written.
        Dim shown As List(Of String) = Dialogs.Answer(Sub() Handler("btnBeginAdaptive_Click"))
        Assert.Equal(New List(Of String) From {"Sorry, no questions meet that search criteria."}, shown)
        Assert.True(Field(Of Boolean)("bNoData"))
        Assert.Equal("0", Sql("SELECT COUNT(*) FROM User_Selection_Adaptive"))
        ' The dashboard stays open with the filter panel still enabled, so the criteria can be
        ' changed and tried again.
        Assert.False(main.IsDisposed)
        Assert.True(main.pnlAdvanceAdaptive.Enabled)
    End Sub

    ''' <summary>
    ''' Drills all eight questions, answers the first few right and the rest wrong as frmQuizzer's
    ''' UpdateGradeAdaptive records them, and comes back to frmMain.
    ''' </summary>
    Private Sub DrillAndReturn(ByVal correct As Integer)
        OpenMain(DaltaTia.ExamModes.Adaptive)
        ' With no filter and the slider untouched, all eight questions are drilled.
        Dialogs.Answer(Sub() Handler("btnBeginAdaptive_Click"))
        Dim ids As List(Of String) = Rows("SELECT QuestionID FROM User_Selection_Adaptive WHERE User_ID=1 ORDER BY QuestionID")
        Assert.Equal(8, ids.Count)
        For i As Integer = 0 To ids.Count - 1
            ' The first correct questions, in QuestionID order, are recorded right and moved to
            ' priority 3. The rest are recorded wrong at priority 2.
            Dim code As String = If(i < correct, "C", "W")
            Dim priority As Integer = If(i < correct, 3, 2)
            Sql("UPDATE User_Selection_Adaptive SET SelectedAnswers = '1', AnswerCode = '" & code & "' WHERE QuestionID = " & ids(i) & " AND User_ID=1")
            Sql("UPDATE Adaptive_Priority SET SortingFix = '" & priority & "-" & ids(i) & "', Priority = " & priority & " WHERE QuestionID = " & ids(i) & " AND User_ID=1")
        Next
        ' Reopening with opened True is what grades the pass from these rows.
        OpenMain(DaltaTia.ExamModes.Adaptive, True)
    End Sub

    <Fact>
    Public Sub Adaptive_PassReached_MarksThePassAndShowsFrmPassed()
        DrillAndReturn(6)
        ' Six of eight is 75%, so pass 1 is marked passed with 6 right and 2 wrong, and the
        ' current pass moves on to 2.
        Assert.Equal(New List(Of String) From {"1|1|75|6|2", "2|0|0|0|0", "3|0|0|0|0"}, Rows("SELECT CurrentPass, HasPassed, Pass_Score, Pass_Correct, Pass_Wrong FROM Adaptive_Pass_History WHERE User_ID=1 ORDER BY CurrentPass"))
        Assert.Equal(2, DaltaTia.intCurrentPass)
        Assert.StartsWith("Congratulations on completing the First Pass!", DaltaTia.strCompletedMsg)
        Assert.Contains(Application.OpenForms.Cast(Of Form), Function(f) TypeOf f Is frmPassed)
        ' The next pass starts over: every question back at priority 1, the selection emptied.
        Assert.Equal("8", Sql("SELECT COUNT(*) FROM Adaptive_Priority WHERE User_ID=1 AND Priority=1"))
        Assert.Equal("0", Sql("SELECT COUNT(*) FROM User_Selection_Adaptive"))
    End Sub

    <Fact>
    Public Sub Adaptive_PassNotReached_RecordsTheScoreAndStaysOnPassOne()
        ' The message is cleared first, so the check below shows that this return did not set it.
        DaltaTia.strCompletedMsg = ""
        DrillAndReturn(5)
        ' Five of eight is 62.5, stored as 62, and pass 1 stays unpassed. Six of eight (75) passed
        ' it in the test above.
        Assert.Equal(New List(Of String) From {"1|0|62|5|3"}, Rows("SELECT CurrentPass, HasPassed, Pass_Score, Pass_Correct, Pass_Wrong FROM Adaptive_Pass_History WHERE User_ID=1 AND CurrentPass=1"))
        Assert.Equal(1, DaltaTia.intCurrentPass)
        Assert.Equal("", DaltaTia.strCompletedMsg)
        Assert.DoesNotContain(Application.OpenForms.Cast(Of Form), Function(f) TypeOf f Is frmPassed)
        ' Without a pass the priorities are not reset: the five right answers keep priority 3.
        Assert.Equal("5", Sql("SELECT COUNT(*) FROM Adaptive_Priority WHERE User_ID=1 AND Priority=3"))
    End Sub

    ''' <summary>
    ''' Starts simulated exam #1 from the panel, answers it as frmQuizzer's UpdateGradeSimulated
    ''' records answers, and comes back to frmMain, returning the results report's score label.
    ''' </summary>
    Private Function SimulatedExamAndReturn(ByVal codes As String()) As XRLabel
        OpenMain(DaltaTia.ExamModes.Home)
        Handler("btnSimExam_Click")
        Assert.True(main.pnlHolder_SimulatedExam.Visible)
        Assert.Contains("No history found", main.htmlui_SimulatedResults.Text)
        ' The sample exam has a single simulated exam, with a 30-minute limit.
        Assert.Equal(New Object() {"Simulated Exam #1"}, main.cmbSimTitle.Items.Cast(Of Object).ToArray())
        Assert.Equal("30", main.lblSimExamTimeLimit.Text)
        Dialogs.Answer(Sub() Handler("btnBeginSimExam_Click"))
        ' The simulated exam uses questions 12 to 14, all category 4, under ExamNumber 1.
        Assert.Equal(New List(Of String) From {"12|4|1", "13|4|1", "14|4|1"}, Rows("SELECT QuestionID, CatCode, ExamNumber FROM User_Selection_Simulated WHERE User_ID=1 ORDER BY QuestionID"))
        Assert.Equal(3, DaltaTia.intQuestTotal)
        Assert.Equal(DaltaTia.ExamModes.Simulated, DaltaTia.APP_CURRENT_TEST_MODE)
        ' bTimeAllottedMts holds the limit as the string "30".
        Assert.Equal("30", DaltaTia.bTimeAllottedMts)
        Assert.False(main.Visible)

        For i As Integer = 0 To codes.Length - 1
            ' codes(i) is written to question 12 + i, so the array lines up with the three
            ' selected questions in order.
            Sql("UPDATE User_Selection_Simulated SET SelectedAnswers = '1', AnswerCode = '" & codes(i) & "'  WHERE QuestionID = " & (12 + i))
        Next
        Dim report As XtraReport1 = Nothing
        Dim shown As List(Of String) = Dialogs.Answer(Sub() OpenMain(DaltaTia.ExamModes.Simulated, True), "OK",
                                                      Function(f)
                                                          ' The preview form's Tag carries the report. It is
                                                          ' kept for the caller, and the form is closed so the
                                                          ' return can finish.
                                                          report = TryCast(f.Tag, XtraReport1)
                                                          f.Close()
                                                          Return f.Name
                                                      End Function)
        Assert.Equal(New List(Of String) From {"ReportPreview"}, shown)
        Assert.True(main.Visible)
        ' If the Tag was not an XtraReport1, report is Nothing and this line throws.
        Return report.lblScore
    End Function

    <Fact>
    Public Sub SimulatedExam_BelowThePassScore_IsGradedReportedAndListedInTheHistory()
        Dim score As XRLabel = SimulatedExamAndReturn(New String() {"C", "C", "W"})
        ' Two of three is 66.7, stored as 67. The pretest's 33.3 became 33.
        Assert.Equal(New List(Of String) From {"1|4|2|1|0|67|3"}, Rows("SELECT ExamNumber, CatCode, Correct, Wrong, NoAnswer, CatScore, TotalSimQuestions FROM Simulated_Pass_History WHERE User_ID=1 AND ProductID='S9-101'"))
        Assert.Equal("Your Score: 67%", score.Text)
        ' Below the pass score the label is red. The passing test expects green.
        Assert.Equal(Color.Red, score.ForeColor)
        ' The one wrong answer falls in chapter 3, and chapters 1 and 2 have one right answer
        ' each.
        Assert.Equal(New List(Of String) From {"1|1|0|0", "2|1|0|0", "3|0|1|0"}, Rows("SELECT ChapterCode, Correct, Wrong, NotAnswered FROM Simulated_Results_By_Chapter WHERE User_ID=1 AND Mode='Simulated' ORDER BY ChapterCode"))

        ' The history page lists the exam with its chart.
        Assert.Contains("Simulated Exam #1 taken", main.htmlui_SimulatedResults.Text)
        Assert.Contains("67% (2 of 3 correct)", main.htmlui_SimulatedResults.Text)
        ' The history page links a chart image that is written to disk under APP_DATA_PATH.
        Assert.Contains("SimChart\1\1.png", main.htmlui_SimulatedResults.Text)
        Assert.True(File.Exists(DaltaTia.APP_DATA_PATH & "/EngineFiles/HTML/SimChart/1/1.png"))

        ' Print shows the page with its header filled in, then puts the page back.
        Dim printed As List(Of String) = Dialogs.Answer(Sub() Handler("btnPrintSim_Click"), "OK",
                                                        Function(f)
                                                            f.Close()
                                                            ' The page text is captured while the preview is
                                                            ' still open, which is the only time the header is
                                                            ' filled in.
                                                            Return f.GetType().Name & ": " & main.htmlui_SimulatedResults.Text
                                                        End Function)
        Assert.Single(printed)
        Assert.StartsWith("PrintPreviewDialog", printed(0))
        Assert.Contains("Name: Ann Lee (ann)", printed(0))
        Assert.Contains("Exam: SAMPLE101", printed(0))
        ' After printing, the page is back without the header.
        Assert.DoesNotContain("Name: Ann Lee", main.htmlui_SimulatedResults.Text)
    End Sub

    <Fact>
    Public Sub SimulatedExam_AtOrAboveThePassScore_ReportsAPass()
        Dim score As XRLabel = SimulatedExamAndReturn(New String() {"C", "C", "C"})
        Assert.Equal("100", Sql("SELECT CatScore FROM Simulated_Pass_History WHERE User_ID=1"))
        Assert.Equal("Your Score: 100%", score.Text)
        Assert.Equal(Color.Green, score.ForeColor)

        ' A later exam of another length is charted by its own number of questions.
        Sql("INSERT INTO Simulated_Pass_History (ExamNumber,ProductID,User_ID,CatCode,Correct,Wrong,NoAnswer,CatScore,TotalSimQuestions) VALUES(2,'S9-101',1,4,5,5,0,50,10)")
        OpenMain(DaltaTia.ExamModes.Home, True)
        Dim chart As DevExpress.XtraCharts.ChartControl = Field(Of DevExpress.XtraCharts.ChartControl)("chartHistByChapter")
        ' The chart shows each count out of that exam's own ten questions (50, 50 and 0), not out
        ' of the first exam's three.
        Assert.Equal({"50", "50", "0"}, {0, 1, 2}.Select(Function(i) chart.Series(i).Points(0).Values(0).ToString()).ToArray())
    End Sub

    <Fact>
    Public Sub ClearHistory_RemovesTheUsersHistoryAndRebuildsThePanels()
        DrillAndReturn(5)
        ' These inserts give the user history in every table that clearing should empty, on top of
        ' the drill rows DrillAndReturn left.
        Sql("INSERT INTO Pretest_History (ProductID,User_ID,CatCode,CatScore,TotalScore) VALUES('S9-101',1,1,50,50)")
        Sql("INSERT INTO Simulated_Pass_History (ExamNumber,ProductID,User_ID,CatCode,Correct,Wrong,NoAnswer,CatScore,TotalSimQuestions) VALUES(1,'S9-101',1,4,1,2,0,33,3)")
        Sql("INSERT INTO Simulated_Results_By_Chapter(User_ID,Product_ID,ChapterCode,Correct,Wrong,NotAnswered,ChapterDesc,Mode) VALUES(1,'S9-101',2,1,0,0,'IP Addressing','Simulated')")
        OpenMain(DaltaTia.ExamModes.Home, True)
        Assert.Contains("Simulated Exam #1", main.htmlui_SimulatedResults.Text)

        ' "Yes" is given to the confirmation, so the clearing goes ahead.
        Dim shown As List(Of String) = Dialogs.Answer(Sub() GetType(frmMain).GetMethod("ClearHistoryToolStripMenuItem1_Click", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(main, New Object() {main, EventArgs.Empty}), "Yes")
        ' Exactly two dialogs appear, in this order: the confirmation, then the done message.
        Assert.Equal(New List(Of String) From {"Are you sure you want to delete All Prior History?", "History has been cleared"}, shown)
        For Each table As String In New String() {"Pretest_History", "Simulated_Pass_History", "Simulated_Results_By_Chapter", "User_Selection_Pretest", "User_Selection_Adaptive", "User_Selection_Simulated"}
            ' The table name is prefixed to both sides, so a failure names the table that still
            ' has rows.
            Assert.Equal(table & " 0", table & " " & Sql("SELECT COUNT(*) FROM " & table & " WHERE User_ID=1"))
        Next
        ' The rebuild lays out a fresh drill: three new passes, every question back at priority 1.
        Assert.Equal(New List(Of String) From {"1|0|0", "2|0|0", "3|0|0"}, Rows("SELECT CurrentPass, HasPassed, Pass_Score FROM Adaptive_Pass_History WHERE User_ID=1 ORDER BY CurrentPass"))
        Assert.Equal("8", Sql("SELECT COUNT(*) FROM Adaptive_Priority WHERE User_ID=1 AND Priority=1"))
        Assert.Contains("No history found", main.htmlui_SimulatedResults.Text)
        Assert.Contains("No Pretest Assessment Found", main.htmlui_Pretest.Text)
        ' With no history left, the history analysis print button is hidden.
        Assert.False(Field(Of Control)("btnPrintHistAnal").Visible)
        ' The rebuild lists the View menu's links once.
        Assert.Equal({"All Notes", "Study Guide Website", "Addressing Scenario"}, main.ViewMenuStrip.Items.Cast(Of ToolStripItem).Select(Function(i) i.Text).ToArray())
    End Sub

End Class
